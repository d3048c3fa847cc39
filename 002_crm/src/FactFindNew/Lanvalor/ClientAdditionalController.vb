' Drives the additional-details page of the client fact find for the lanvalor client version. It
' extends the shared ClientAdditionalController with nationality, UK rights, visa, dependants and
' previous-address handling. The constructor hands the form to ClientAdditionalLanvalor, whose
' setter copies the form's controls into properties; several of those setters subscribe handlers
' that Dispose later removes. LoadData fills the controls from Client1DataRow and Client2DataRow
' and then registers mandatory rules through InitializeMandatoryStatus, and SaveData writes the
' values back. LanvalorFactFindType, set by the caller before LoadData, decides which controls are
' mandatory and whether previous-address history counts toward IsComplete, and most handlers end
' by asking the form to revalidate.
Imports System.Data.SqlClient
Imports crmDBA
Imports crmDBA.ClientDataSet
Imports crmDBA.AddressTypes
Imports crmDBA.Applicant

Namespace FactFindNew.Lanvalor
Public Class ClientAdditionalController : Inherits crm.FactFindNew.ClientAdditionalController

#Region " Property Declarations "

	''' <summary>
	''' Set by Dispose so the handler removal runs at most once.
	''' </summary>
	Private _blnDisposedValue As Boolean = False
	''' <summary>
	''' Backing value for LanvalorFactFindType; InitializeMandatoryStatus reads it during LoadData,
	''' so it has to be set before that call, and IsComplete and the moved-date handler read it
	''' afterwards.
	''' </summary>
	Private _objFactFindType As FactFindType

	''' <summary>
	''' The form, and the controls taken from it in the ClientAdditionalLanvalor setter; the ones
	''' that raise events are subscribed in their property setters and unsubscribed in Dispose.
	''' </summary>
	Private _objClientAdditionalLanvalor As ClientAdditional
	Private _objNationality2Panel As Panel
	Private _objUKRights1OptionYesNoControl As OptionYesNo
	Private _objUKRights2OptionYesNoControl As OptionYesNo
	Private _objVisa1NumberBoxControl As NumberBox
	Private _objVisa2NumberBoxControl As NumberBox
	Private _objDependants1NumberBoxControl As NumberBox
	Private _objDependants2NumberBoxControl As NumberBox
	Private _objCopyPreviousAddressButton As Button
	Private _objMandatoryExtenderControl As MandatoryExtender

#End Region

#Region " Constructor "
	Public Sub New(ByVal pobjClientAdditional As ClientAdditional)

		MyBase.New(pobjClientAdditional)
		' Assigning through the property, after the base constructor has run, is what wires up the
		' controls and the handlers for this view.
		ClientAdditionalLanvalor = pobjClientAdditional

	End Sub

#End Region

#Region " Dispose "

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)

		' Handlers are removed only on the first call with disposing True; a call with disposing
		' False just marks the object as disposed.
		If Not DisposedValue AndAlso disposing Then

			MyBase.Dispose(disposing)

			RemoveHandler _objClientAdditionalLanvalor.Load, AddressOf ClientAdditionalLoadHandler

			RemoveHandler MyBase.Nationality1ComboBox.SelectedIndexChanged, AddressOf NationalityComboBoxSelectedIndexChangedHandler
			RemoveHandler MyBase.Nationality2ComboBox.SelectedIndexChanged, AddressOf NationalityComboBoxSelectedIndexChangedHandler

			RemoveHandler _objMandatoryExtenderControl.ControlValidating, AddressOf MandatoryExtenderControlValidating

			RemoveHandler _objUKRights1OptionYesNoControl.ValueChanged, AddressOf UKRightsValueChangedHandler
			RemoveHandler _objUKRights2OptionYesNoControl.ValueChanged, AddressOf UKRightsValueChangedHandler

			RemoveHandler _objCopyPreviousAddressButton.Click, AddressOf CopyPreviousAddressButtonClickHandler

		End If
		Me.DisposedValue = True

	End Sub

	Public Overrides Sub Dispose()

		Dispose(True)
		' Finalization is suppressed because the cleanup above has already run.
		GC.SuppressFinalize(Me)

	End Sub

	Private Property DisposedValue() As Boolean
		Get
			Return _blnDisposedValue
		End Get
		Set(ByVal value As Boolean)
			_blnDisposedValue = value
		End Set
	End Property

#End Region

#Region " Properties "

	Public Overrides ReadOnly Property IsComplete() As Boolean
		Get
			' ValidateAll runs first so that IsValid, read on both return paths below, reflects
			' the current values of every registered control.
			MandatoryExtenderControl.ValidateAll()

			Dim App1PrevAddressListComplete As Boolean = True
			Dim App2PrevAddressListComplete As Boolean = True
			' Only MortgageFound checks previous-address history; for every other type both flags stay
			' True and the result rests on the mandatory extender alone.
			If LanvalorFactFindType = LanvalorFactFindType.MortgageFound Then
				' Three years is taken as 1095 days and then cut to midnight so the comparison
				' works on whole days; if today is day D, ThreeYrsAgo is the start of day D minus
				' 1095.
				Dim ThreeYrsAgo As Date = Date.Now.Subtract(New TimeSpan(365 * 3, 0, 0, 0))
				ThreeYrsAgo = New Date(ThreeYrsAgo.Year, ThreeYrsAgo.Month, ThreeYrsAgo.Day)

				' An enabled button means the applicant moved in less than three years ago, so the
				' list must hold at least one previous address moved into on or before
				' ThreeYrsAgo; rows with no move-in date are skipped. An address moved into 1100
				' days ago passes, one moved into 1000 days ago does not.
				If PreviousAddress1Button.Enabled Then
					App1PrevAddressListComplete = False
					Dim alAddresses As List(Of ClientAddressRow) = ClientData.GetAddressList(AddressTypes.Previous_Address, Applicant.App1)
					For Each drAddress As ClientAddressRow In alAddresses
						If drAddress.IsDateMovedInNull Then
						ElseIf DateDiff(DateInterval.Day, drAddress.DateMovedIn, ThreeYrsAgo) >= 0 Then
							App1PrevAddressListComplete = True
							Exit For
						End If
					Next
				End If

				' Same check for the second applicant; a disabled button leaves the flag True, so
				' no history is demanded.
				If PreviousAddress2Button.Enabled Then
					App2PrevAddressListComplete = False
					Dim alAddresses As List(Of ClientAddressRow) = ClientData.GetAddressList(AddressTypes.Previous_Address, Applicant.App2)
					For Each drAddress As ClientAddressRow In alAddresses
						If drAddress.IsDateMovedInNull Then
						ElseIf DateDiff(DateInterval.Day, drAddress.DateMovedIn, ThreeYrsAgo) >= 0 Then
							App2PrevAddressListComplete = True
							Exit For
						End If
					Next
				End If
			End If

			' With both histories complete, any earlier alerts on the two buttons are cleared and
			' the extender alone decides.
			If App1PrevAddressListComplete And App2PrevAddressListComplete Then
				MandatoryExtenderControl.RemoveExternalAlert(PreviousAddress1Button, MortPanel, MandatoryExtender.AlertStyle.IconRight)
				MandatoryExtenderControl.RemoveExternalAlert(PreviousAddress2Button, App2MortPanel, MandatoryExtender.AlertStyle.IconRight)

				Return MandatoryExtenderControl.IsValid
			End If


			Dim App1Valid As Boolean = True
			Dim App2Valid As Boolean = True
			' Otherwise each button is alerted only if the setup values mark it mandatory or give
			' no setting at all; a setup value of False lets an incomplete history pass for that
			' applicant without adding an alert.
			Dim blnMandatoryCheck As Boolean? = MandatoryExtenderControl.GetMandatoryStatusFromSetupValues(PreviousAddress1Button.Name, MortPanel.Name)
			If Not blnMandatoryCheck.HasValue Or blnMandatoryCheck = True Then
				If App1PrevAddressListComplete = True Then
					MandatoryExtenderControl.RemoveExternalAlert(PreviousAddress1Button, MortPanel, MandatoryExtender.AlertStyle.IconRight)
				Else
					MandatoryExtenderControl.AddExternalAlert(PreviousAddress1Button, MortPanel, MandatoryExtender.AlertStyle.IconRight)
					App1Valid = False
				End If
			End If
			blnMandatoryCheck = MandatoryExtenderControl.GetMandatoryStatusFromSetupValues(PreviousAddress2Button.Name, App2MortPanel.Name)
			If Not blnMandatoryCheck.HasValue Or blnMandatoryCheck = True Then
				If App2PrevAddressListComplete = True Then
					MandatoryExtenderControl.RemoveExternalAlert(PreviousAddress2Button, App2MortPanel, MandatoryExtender.AlertStyle.IconRight)
				Else
					MandatoryExtenderControl.AddExternalAlert(PreviousAddress2Button, App2MortPanel, MandatoryExtender.AlertStyle.IconRight)
					App2Valid = False
				End If
			End If

			' All three must hold, e.g. App1 missing history with a mandatory setup gives False
			' even when every registered control is valid.
			Return App1Valid And App2Valid And MandatoryExtenderControl.IsValid
		End Get

	End Property

	''' <summary>
	''' This view ignores the base string type. LanvalorFactFindType drives the mandatory rules and
	''' previous-address checks instead.
	''' </summary>
	Public Overrides Property FactFindType() As String
		Get
			Return String.Empty
		End Get
		Set(ByVal value As String)

		End Set
	End Property

	Public Property LanvalorFactFindType() As FactFindType
		Get
			Return _objFactFindType
		End Get
		Set(ByVal value As FactFindType)
			_objFactFindType = value
		End Set
	End Property

	Private Property ClientAdditionalLanvalor() As ClientAdditional
		Get
			Return _objClientAdditionalLanvalor
		End Get
		Set(ByVal value As ClientAdditional)
			_objClientAdditionalLanvalor = value
			' Several of the assignments below go through setters that attach event handlers;
			' Dispose removes one subscription of each, matching the single assignment made in the
			' constructor.
			AddHandler _objClientAdditionalLanvalor.Load, AddressOf ClientAdditionalLoadHandler

			'Nationality_1 is no longer publicly referenced in ClientAdditional form - 
			'assign Nationality_1 to NationalityPanel
			'Nationality_1 to remain local to Lanvalor View
			MortPanel = _objClientAdditionalLanvalor.MortPanel
			App2Panel = _objClientAdditionalLanvalor.PanelApp2
			App2MortPanel = _objClientAdditionalLanvalor.PanelApp2Mort
			NationalityPanel = _objClientAdditionalLanvalor.Nationality1
			Nationality2Panel = _objClientAdditionalLanvalor.Nationality2
			ElectoralRoll1Panel = _objClientAdditionalLanvalor.ElectoralRoleApp1
			ElectoralRoll2Panel = _objClientAdditionalLanvalor.ElectoralRoleApp2
			Relationship1ComboBox = _objClientAdditionalLanvalor.cboRelas1
			Relationship2ComboBox = _objClientAdditionalLanvalor.cboRelas2
			' The overridden nationality setters attach
			' NationalityComboBoxSelectedIndexChangedHandler when these are assigned.
			Nationality1ComboBox = _objClientAdditionalLanvalor.cboNationality1
			Nationality2ComboBox = _objClientAdditionalLanvalor.cboNationality2
			UKRights1OptionYesNoControl = _objClientAdditionalLanvalor.optUKRights1
			UKRights2OptionYesNoControl = _objClientAdditionalLanvalor.optUKRights2
			Visa1NumberBoxControl = _objClientAdditionalLanvalor.numVisa1
			Visa2NumberBoxControl = _objClientAdditionalLanvalor.numVisa2
			Dependants1OptionYesNoControl = _objClientAdditionalLanvalor.optDependants1
			Dependants2OptionYesNoControl = _objClientAdditionalLanvalor.optDependants2
			Dependants1NumberBoxControl = _objClientAdditionalLanvalor.numDependants1
			Dependants2NumberBoxControl = _objClientAdditionalLanvalor.numDependants2
			Dependants1Textbox = _objClientAdditionalLanvalor.txtDepend1
			Dependants2Textbox = _objClientAdditionalLanvalor.txtDepend2
			Moved1DateLookupControl = _objClientAdditionalLanvalor.dteMoved1
			Moved2DateLookupControl = _objClientAdditionalLanvalor.dteMoved2
			PreviousAddress1Button = _objClientAdditionalLanvalor.btnPrevAddr1
			PreviousAddress2Button = _objClientAdditionalLanvalor.btnPrevAddr2
			ResidentialStatus1ComboBox = _objClientAdditionalLanvalor.cboResidentStatus1
			ResidentialStatus2ComboBox = _objClientAdditionalLanvalor.cboResidentStatus2
			ElectoralRoll1OptionYesNoControl = _objClientAdditionalLanvalor.optElecRoll1
			ElectoralRoll2OptionYesNoControl = _objClientAdditionalLanvalor.optElecRoll2
			Smoker1OptionMoreControl = _objClientAdditionalLanvalor.optMoreSmoking1
			Smoker2OptionMoreControl = _objClientAdditionalLanvalor.optMoreSmoking2
			CopyPreviousAddressButton = _objClientAdditionalLanvalor.btnCopyAllPreviousAddress
			' Its setter subscribes MandatoryExtenderControlValidating to the extender's
			' ControlValidating event.
			MandatoryExtenderControl = _objClientAdditionalLanvalor.MandatoryExtender1
		End Set
	End Property

	Protected Property Nationality2Panel() As Panel
		Get
			Return _objNationality2Panel
		End Get
		Set(ByVal value As Panel)
			_objNationality2Panel = value
		End Set
	End Property

	''' <summary>
	''' Overridden so that assigning the base property also subscribes this view's nationality
	''' handler.
	''' </summary>
	Protected Overrides Property Nationality1ComboBox() As ComboBox
		Get
			Return MyBase.Nationality1ComboBox
		End Get
		Set(ByVal value As ComboBox)
			MyBase.Nationality1ComboBox = value
			AddHandler MyBase.Nationality1ComboBox.SelectedIndexChanged, AddressOf NationalityComboBoxSelectedIndexChangedHandler
		End Set
	End Property

	Protected Overrides Property Nationality2ComboBox() As ComboBox
		Get
			Return MyBase.Nationality2ComboBox
		End Get
		Set(ByVal value As ComboBox)
			MyBase.Nationality2ComboBox = value
			AddHandler MyBase.Nationality2ComboBox.SelectedIndexChanged, AddressOf NationalityComboBoxSelectedIndexChangedHandler
		End Set
	End Property

	''' <summary>
	''' The setter subscribes UKRightsValueChangedHandler, which is shared by both applicants and
	''' tells them apart by sender.
	''' </summary>
	Private Property UKRights1OptionYesNoControl() As OptionYesNo
		Get
			Return _objUKRights1OptionYesNoControl
		End Get
		Set(ByVal value As OptionYesNo)
			_objUKRights1OptionYesNoControl = value
			AddHandler _objUKRights1OptionYesNoControl.ValueChanged, AddressOf UKRightsValueChangedHandler
		End Set
	End Property

	Private Property UKRights2OptionYesNoControl() As OptionYesNo
		Get
			Return _objUKRights2OptionYesNoControl
		End Get
		Set(ByVal value As OptionYesNo)
			_objUKRights2OptionYesNoControl = value
			AddHandler _objUKRights2OptionYesNoControl.ValueChanged, AddressOf UKRightsValueChangedHandler
		End Set
	End Property

	Private Property Visa1NumberBoxControl() As NumberBox
		Get
			Return _objVisa1NumberBoxControl
		End Get
		Set(ByVal value As NumberBox)
			_objVisa1NumberBoxControl = value
		End Set
	End Property

	Private Property Visa2NumberBoxControl() As NumberBox
		Get
			Return _objVisa2NumberBoxControl
		End Get
		Set(ByVal value As NumberBox)
			_objVisa2NumberBoxControl = value
		End Set
	End Property

	Private Property Dependants1NumberBoxControl() As NumberBox
		Get
			Return _objDependants1NumberBoxControl
		End Get
		Set(ByVal value As NumberBox)
			_objDependants1NumberBoxControl = value
		End Set
	End Property

	Private Property Dependants2NumberBoxControl() As NumberBox
		Get
			Return _objDependants2NumberBoxControl
		End Get
		Set(ByVal value As NumberBox)
			_objDependants2NumberBoxControl = value
		End Set
	End Property

	Private Property MandatoryExtenderControl() As MandatoryExtender
		Get
			Return _objMandatoryExtenderControl
		End Get
		Set(ByVal value As MandatoryExtender)
			_objMandatoryExtenderControl = value
			AddHandler _objMandatoryExtenderControl.ControlValidating, AddressOf MandatoryExtenderControlValidating
		End Set
	End Property


	''' <summary>
	''' The setter subscribes the copy handler; LoadData enables the button only for a joint client
	''' that isn't read-only.
	''' </summary>
	Protected Property CopyPreviousAddressButton() As Button
		Get
			Return _objCopyPreviousAddressButton
		End Get
		Set(ByVal value As Button)
			_objCopyPreviousAddressButton = value
			AddHandler _objCopyPreviousAddressButton.Click, AddressOf CopyPreviousAddressButtonClickHandler
		End Set
	End Property

#End Region

#Region " Other Methods "

	''' <summary>
	''' Shows an applicant's visa box only when that applicant's nationality is Non EU, the UK
	''' rights question has an answer and the answer is No (pblnValue False); a Yes hides and
	''' disables it. When the nationality isn't Non EU the visa box stays as the nationality handler
	''' left it.
	''' </summary>
	Private Sub UKRightsValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

		If sender Is UKRights1OptionYesNoControl _
		 And Nationality1ComboBox.Text = "Non EU" _
		 And UKRights1OptionYesNoControl.GetValueString() <> String.Empty _
		 Then
			Visa1NumberBoxControl.Visible = Not pblnValue
			Visa1NumberBoxControl.Enabled = Not pblnValue
		End If

		If sender Is UKRights2OptionYesNoControl _
		 And Nationality2ComboBox.Text = "Non EU" _
		 And UKRights2OptionYesNoControl.GetValueString() <> String.Empty _
		 Then
			Visa2NumberBoxControl.Visible = Not pblnValue
			Visa2NumberBoxControl.Enabled = Not pblnValue
		End If

		' The shared visa label stays visible while either applicant shows a visa box.
		ClientAdditionalLanvalor.lblVisa.Visible = Visa1NumberBoxControl.Visible Or Visa2NumberBoxControl.Visible
		ClientAdditionalLanvalor.ForceFactFindControlValidating()

	End Sub

	Public Overrides Sub LoadData(ByRef pobjClientData As crmDBA.Client)

		' Base load runs first so the controls hold stored values before the checks below read
		' them.
		MyBase.LoadData(pobjClientData)

		' An empty second nationality counts as not Non EU, so the handler hides the second
		' applicant's UK rights and visa controls and may hide the shared labels.
		If Nationality2ComboBox.Text = String.Empty Then NationalityComboBoxSelectedIndexChangedHandler(Nationality2ComboBox, Nothing)

		'set review checkbox
		With _objClientAdditionalLanvalor.chkReview
			.Checked = False

			' The review box is offered only when the fact find has a completion value but no
			' review value, and never in client mode; it always starts unchecked.
			Select Case ClientData.FactFindComplete.HasValue _
			  And (ClientData.FactFindReviewed.HasValue = False)
				Case True
					.Visible = Not pobjClientData.ClientMode
					.Enabled = Not pobjClientData.ClientMode

				Case False
					.Visible = False
					.Enabled = False

			End Select
		End With

		Smoker2OptionMoreControl.Visible = True

		' Both UK rights answers and both visa months are stored on Client1DataRow, while both
		' dependant counts are stored on Client2DataRow; SaveData writes them back to the same
		' rows. Null columns leave the boxes untouched.
		UKRights1OptionYesNoControl.SetValue(Client1DataRow.UKRights_1)
		UKRights2OptionYesNoControl.SetValue(Client1DataRow.UKRights_2)

		If Client1DataRow.IsVisaMonths_1Null = False Then Visa1NumberBoxControl.Text = Client1DataRow.VisaMonths_1.ToString()
		If Client1DataRow.IsVisaMonths_2Null = False Then Visa2NumberBoxControl.Text = Client1DataRow.VisaMonths_2.ToString()

		If Client2DataRow.IsNumberOfDependants_1Null = False Then Dependants1NumberBoxControl.Text = Client2DataRow.NumberOfDependants_1.ToString()
		If Client2DataRow.IsNumberOfDependants_2Null = False Then Dependants2NumberBoxControl.Text = Client2DataRow.NumberOfDependants_2.ToString()


		CopyPreviousAddressButton.Enabled = ClientData.isJoint _
		 And Not pobjClientData.ClientReadOnly

		' Runs after the data is loaded. For ProtectionOnly, this disables the previous-address buttons and
		' the residential and electoral controls after the load has set them.
		InitializeMandatoryStatus()

	End Sub

	Public Overrides Sub SaveData()

		' Base save runs first; the history check below compares the stored dependant counts with
		' the boxes before the writes further down overwrite those columns, so the writes must
		' stay after it.
		MyBase.SaveData()

		Dim drCurrentSalesInfo As SalesInfoRow = ClientData.CurrentSalesInfoRow()

		' History is written only when there is a current sales info row, and only for a count
		' that was already stored, so a first entry into a null column is not logged. A stored 2
		' with a box value of 3 records 2 to 3 for that applicant.
		If drCurrentSalesInfo IsNot Nothing Then

			If Client2DataRow.IsNumberOfDependants_1Null = False AndAlso _
			 Client2DataRow.NumberOfDependants_1 <> Dependants1NumberBoxControl.ValueAsInteger Then

				ClientData.CreateFactFindChangeHistory(drCurrentSalesInfo.UID, _
				 "Client Cont", "Number of dependants", _
				 Client2DataRow.NumberOfDependants_1.ToString, _
				 Dependants1NumberBoxControl.ValueAsInteger.ToString, Applicant.App1.ToString)

			End If

			If Client2DataRow.IsNumberOfDependants_2Null = False AndAlso _
			 Client2DataRow.NumberOfDependants_2 <> Dependants2NumberBoxControl.ValueAsInteger Then

				ClientData.CreateFactFindChangeHistory(drCurrentSalesInfo.UID, _
				"Client Cont", "Number of dependants", _
				Client2DataRow.NumberOfDependants_2.ToString, _
				Dependants2NumberBoxControl.ValueAsInteger.ToString, Applicant.App2.ToString)
			End If
		End If

		With Me
			.UKRights1OptionYesNoControl.SaveValue(Client1DataRow, "UKRights_1")
			.UKRights2OptionYesNoControl.SaveValue(Client1DataRow, "UKRights_2")

			' Non-numeric text, an empty box included, is passed to updateNumeric as an empty
			' string instead of a number.
			If IsNumeric(Visa1NumberBoxControl.Text) Then
				DataAccess.updateNumeric(Client1DataRow, "VisaMonths_1", Visa1NumberBoxControl.Text)
			Else
				DataAccess.updateNumeric(Client1DataRow, "VisaMonths_1", "")
			End If
			If IsNumeric(Visa2NumberBoxControl.Text) Then
				DataAccess.updateNumeric(Client1DataRow, "VisaMonths_2", Visa2NumberBoxControl.Text)
			Else
				DataAccess.updateNumeric(Client1DataRow, "VisaMonths_2", "")
			End If

			If IsNumeric(Dependants1NumberBoxControl.Text) Then
				DataAccess.updateNumeric(Client2DataRow, "NumberOfDependants_1", Dependants1NumberBoxControl.Text)
			Else
				DataAccess.updateNumeric(Client2DataRow, "NumberOfDependants_1", "")
			End If
			If IsNumeric(Dependants2NumberBoxControl.Text) Then
				DataAccess.updateNumeric(Client2DataRow, "NumberOfDependants_2", Dependants2NumberBoxControl.Text)
			Else
				DataAccess.updateNumeric(Client2DataRow, "NumberOfDependants_2", "")
			End If
		End With

	End Sub

	Private Sub InitializeMandatoryStatus()

		' Every control is registered under the container given here: second-applicant controls
		' under App2Panel or App2MortPanel, nationality controls under their nationality panels.
		SetMandatoryStatus(_objClientAdditionalLanvalor.chkReview, ClientAdditionalLanvalor, True)

		SetMandatoryStatus(Relationship1ComboBox, ClientAdditionalLanvalor, True)

		SetMandatoryStatus(Relationship2ComboBox, App2Panel, True)

		SetMandatoryStatus(Nationality1ComboBox, NationalityPanel, True)
		SetMandatoryStatus(Nationality2ComboBox, Nationality2Panel, True)
		SetMandatoryStatus(UKRights1OptionYesNoControl, NationalityPanel, True)
		SetMandatoryStatus(UKRights2OptionYesNoControl, Nationality2Panel, True)
		SetMandatoryStatus(Visa1NumberBoxControl, NationalityPanel, True)
		SetMandatoryStatus(Visa2NumberBoxControl, Nationality2Panel, True)

		SetMandatoryStatus(Dependants1OptionYesNoControl, ClientAdditionalLanvalor, True)
		SetMandatoryStatus(Dependants2OptionYesNoControl, App2Panel, True)
		SetMandatoryStatus(Dependants1NumberBoxControl, ClientAdditionalLanvalor, True)
		SetMandatoryStatus(Dependants2NumberBoxControl, App2Panel, True)

		SetMandatoryStatus(Dependants1Textbox, ClientAdditionalLanvalor, True)
		SetMandatoryStatus(Dependants2Textbox, App2Panel, True)

		SetMandatoryStatus(Moved1DateLookupControl, MortPanel, True)
		SetMandatoryStatus(Moved2DateLookupControl, App2MortPanel, True)

		SetMandatoryStatus(Smoker1OptionMoreControl, ClientAdditionalLanvalor, True)
		SetMandatoryStatus(Smoker2OptionMoreControl, ClientAdditionalLanvalor, True)


		' MortgageFound and MortgageLooking make the same controls mandatory. ProtectionOnly makes residential status and
		' electoral roll optional and also disables them.
		Select Case LanvalorFactFindType
			Case LanvalorFactFindType.MortgageFound
				SetMandatoryStatus(ResidentialStatus1ComboBox, MortPanel, True)
				SetMandatoryStatus(ResidentialStatus2ComboBox, App2MortPanel, True)
				SetMandatoryStatus(ElectoralRoll1OptionYesNoControl, ElectoralRoll1Panel, True)
				SetMandatoryStatus(ElectoralRoll2OptionYesNoControl, ElectoralRoll2Panel, True)


			Case LanvalorFactFindType.MortgageLooking
				SetMandatoryStatus(ResidentialStatus1ComboBox, MortPanel, True)
				SetMandatoryStatus(ResidentialStatus2ComboBox, App2MortPanel, True)
				SetMandatoryStatus(ElectoralRoll1OptionYesNoControl, ElectoralRoll1Panel, True)
				SetMandatoryStatus(ElectoralRoll2OptionYesNoControl, ElectoralRoll2Panel, True)


			' MovedDateLookupControlChangedHandler applies the same ProtectionOnly rule to the
			' previous-address buttons when a moved date changes later. A type outside these three
			' cases leaves residential status and electoral roll unregistered by this method.
			Case LanvalorFactFindType.ProtectionOnly
				SetMandatoryStatus(ResidentialStatus1ComboBox, MortPanel, False)
				SetMandatoryStatus(ResidentialStatus2ComboBox, App2MortPanel, False)

				SetMandatoryStatus(ElectoralRoll1OptionYesNoControl, ElectoralRoll1Panel, False)
				SetMandatoryStatus(ElectoralRoll2OptionYesNoControl, ElectoralRoll2Panel, False)


				PreviousAddress1Button.Enabled = False
				PreviousAddress2Button.Enabled = False
				ResidentialStatus1ComboBox.Enabled = False
				ResidentialStatus2ComboBox.Enabled = False
				ElectoralRoll1OptionYesNoControl.Enabled = False
				ElectoralRoll2OptionYesNoControl.Enabled = False

		End Select

	End Sub

	''' <summary>
	''' Every control is registered with the IconRight alert, the lanvalor client version and the container
	''' passed in, so each one uses the same alert style.
	''' </summary>
	Private Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean)

		MandatoryExtenderControl.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
		MandatoryExtenderControl.SetClients(pobjControl, crmDBA.SystemInfo.UserSettings.eCDversion.lanvalor)
		MandatoryExtenderControl.SetContainer(pobjControl, pobjContainer)
		MandatoryExtenderControl.SetMandatory(pobjControl, pblnMandatory)

	End Sub

	Protected Overrides Sub ClientAdditionalLoadHandler(ByVal sender As Object, ByVal e As System.EventArgs)

		' Replaces the base load handler; apart from the early exit when GlobalApp.User is Nothing
		' it does no work.
		If GlobalApp.User Is Nothing Then Exit Sub

	End Sub

	Protected Overrides Sub DependantsOptionYesNoControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

		' Yes shows and enables that applicant's count and text boxes and both shared labels; No
		' hides that applicant's boxes but hides a shared label only when the other applicant's
		' answer is not Yes, so the labels stay while either applicant has dependants.
		If sender Is Dependants1OptionYesNoControl Then
			If pblnValue = True Then
				ClientAdditionalLanvalor.lblNumberOfDependants.Visible = True
				ClientAdditionalLanvalor.lblDepends.Visible = True
				Dependants1NumberBoxControl.Visible = True
				Dependants1Textbox.Visible = True
				Dependants1NumberBoxControl.Enabled = True
				Dependants1Textbox.Enabled = True

			Else
				If Not Dependants2OptionYesNoControl.GetValue() Then
					ClientAdditionalLanvalor.lblNumberOfDependants.Visible = False
				End If
				If Not Dependants2OptionYesNoControl.GetValue() Then
					ClientAdditionalLanvalor.lblDepends.Visible = False
				End If
				Dependants1NumberBoxControl.Visible = False
				Dependants1Textbox.Visible = False
				Dependants1NumberBoxControl.Enabled = False
				Dependants1Textbox.Enabled = False

			End If

		ElseIf sender Is Dependants2OptionYesNoControl Then
			If pblnValue = True Then
				ClientAdditionalLanvalor.lblNumberOfDependants.Visible = True
				ClientAdditionalLanvalor.lblDepends.Visible = True
				Dependants2NumberBoxControl.Visible = True
				Dependants2Textbox.Visible = True
				Dependants2NumberBoxControl.Enabled = True
				Dependants2Textbox.Enabled = True
			Else

				If Not Dependants1OptionYesNoControl.GetValue() Then
					ClientAdditionalLanvalor.lblNumberOfDependants.Visible = False
				End If
				If Not Dependants1OptionYesNoControl.GetValue() Then
					ClientAdditionalLanvalor.lblDepends.Visible = False
				End If
				Dependants2NumberBoxControl.Visible = False
				Dependants2Textbox.Visible = False
				Dependants2NumberBoxControl.Enabled = False
				Dependants2Textbox.Enabled = False
			End If
		End If

		' Revalidates so completeness reflects the boxes just shown or hidden.
		ClientAdditionalLanvalor.ForceFactFindControlValidating()

	End Sub

	Protected Overrides Sub MovedDateLookupControlChangedHandler(ByVal sender As Object)

		' Same 1095-day, midnight-truncated cut-off as IsComplete, so the button state and the
		' completeness check agree on who needs previous-address history.
		Dim ThreeYrsAgo As Date = Date.Now.Subtract(New TimeSpan(365 * 3, 0, 0, 0))
		ThreeYrsAgo = New Date(ThreeYrsAgo.Year, ThreeYrsAgo.Month, ThreeYrsAgo.Day)

		' The button is enabled when the move-in date falls after ThreeYrsAgo (DateDiff below
		' zero): moving in 1000 days ago enables it, 1100 days ago disables it.
		If sender Is Moved1DateLookupControl Then
			If IsDate(Moved1DateLookupControl.Text) Then
				' Protection-only fact finds never allow previous addresses, whatever the move-in date.
				' Unparseable text in the date box also disables the button.
				PreviousAddress1Button.Enabled = (LanvalorFactFindType <> LanvalorFactFindType.ProtectionOnly) _
				  And (DateDiff(DateInterval.Day, CDate(Moved1DateLookupControl.Text), ThreeYrsAgo) < 0)
			Else
				PreviousAddress1Button.Enabled = False
			End If
		End If

		If sender Is Moved2DateLookupControl Then
			If IsDate(Moved2DateLookupControl.Text) Then

				PreviousAddress2Button.Enabled = (LanvalorFactFindType <> LanvalorFactFindType.ProtectionOnly) _
				  And (DateDiff(DateInterval.Day, CDate(Moved2DateLookupControl.Text), ThreeYrsAgo) < 0)
			Else
				PreviousAddress2Button.Enabled = False
			End If
		End If

		' IsComplete depends on the buttons' Enabled state, so validation runs again after every
		' change.
		ClientAdditionalLanvalor.ForceFactFindControlValidating()

	End Sub

	Protected Overrides Sub PreviousAddressButtonClickHandler(ByVal sender As Object, ByVal e As System.EventArgs)

		Dim objAddressForm As AddressForm

		' ShowDialog blocks until the address form closes, so the validation at the end runs after
		' any edits made in it.
		If sender Is PreviousAddress1Button Then

			objAddressForm = New AddressForm(AddressTypes.Previous_Address, Applicant.App1, False, ClientData)

			objAddressForm.ReadOnly = ClientData.ClientReadOnly
			objAddressForm.ShowDialog()
		ElseIf sender Is PreviousAddress2Button Then
			objAddressForm = New AddressForm(AddressTypes.Previous_Address, Applicant.App2, False, ClientData)

			objAddressForm.ReadOnly = ClientData.ClientReadOnly
			objAddressForm.ShowDialog()
		End If
		ClientAdditionalLanvalor.ForceFactFindControlValidating()

	End Sub

	''' <summary>
	''' Non EU shows and enables that applicant's UK rights answer and replays its current value
	''' through UKRightsValueChangedHandler to set the visa box. Any other text, empty included,
	''' hides both for that applicant, and the shared labels are hidden only when the other
	''' applicant isn't Non EU either.
	''' </summary>
	Private Sub NationalityComboBoxSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)

		If sender Is Nationality1ComboBox Then
			If Nationality1ComboBox.Text = "Non EU" Then
				ClientAdditionalLanvalor.lblUKRights.Visible = True
				UKRights1OptionYesNoControl.Visible = True
				UKRights1OptionYesNoControl.Enabled = True
				UKRightsValueChangedHandler(UKRights1OptionYesNoControl, UKRights1OptionYesNoControl.GetValue)

			Else
				If Nationality2ComboBox.Text <> "Non EU" Then
					ClientAdditionalLanvalor.lblUKRights.Visible = False
				End If
				If Nationality2ComboBox.Text <> "Non EU" Then
					ClientAdditionalLanvalor.lblVisa.Visible = False
				End If

				UKRights1OptionYesNoControl.Visible = False
				Visa1NumberBoxControl.Visible = False

				UKRights1OptionYesNoControl.Enabled = False
				Visa1NumberBoxControl.Enabled = False

				' Revalidates after hiding; the Non EU branch gets the same call through
				' UKRightsValueChangedHandler.
				MandatoryExtenderControlValidating()

			End If

		ElseIf sender Is Nationality2ComboBox Then
			If Nationality2ComboBox.Text = "Non EU" Then
				ClientAdditionalLanvalor.lblUKRights.Visible = True
				UKRights2OptionYesNoControl.Visible = True
				UKRights2OptionYesNoControl.Enabled = True

				UKRightsValueChangedHandler(UKRights2OptionYesNoControl, UKRights2OptionYesNoControl.GetValue)
			Else
				If Nationality1ComboBox.Text <> "Non EU" Then
					ClientAdditionalLanvalor.lblUKRights.Visible = False
				End If
				If Nationality1ComboBox.Text <> "Non EU" Then
					ClientAdditionalLanvalor.lblVisa.Visible = False
				End If

				UKRights2OptionYesNoControl.Visible = False
				Visa2NumberBoxControl.Visible = False

				UKRights2OptionYesNoControl.Enabled = False
				Visa2NumberBoxControl.Enabled = False

				MandatoryExtenderControlValidating()

			End If
		End If

	End Sub

	''' <summary>
	''' Parameterless, so it can be called directly and also subscribed to the extender's
	''' ControlValidating event; either way it asks the form to revalidate.
	''' </summary>
	Private Sub MandatoryExtenderControlValidating()

		ClientAdditionalLanvalor.ForceFactFindControlValidating()

	End Sub


	Protected Overridable Sub CopyPreviousAddressButtonClickHandler(ByVal sender As Object, ByVal e As EventArgs)

		Dim alAddresses As New List(Of ClientAddressRow)
		alAddresses = ClientData.GetAddressList(AddressTypes.Previous_Address, Applicant.App1)

		Dim blnOneOrMoreCopied As Boolean = False
		Dim strPreviousAddressCopyStatus As String = String.Empty

		' The moved date and residential status are copied to App2 first, even when App1 has no
		' previous addresses and the method exits below.
		Moved2DateLookupControl.Text = Moved1DateLookupControl.Text
		ResidentialStatus2ComboBox.Text = ResidentialStatus1ComboBox.Text

		If alAddresses.Count = 0 Then
			DataAccess.MsgBox("No previous address found for App1 to copy.", MsgBoxStyle.Information, "The Key")
			alAddresses = Nothing
			Exit Sub
		End If

		' Each App1 address is matched against client 2's existing previous addresses by its
		' address fields; only unmatched ones get a new row, and one message at the end reports
		' any that were skipped.
		For Each drAddress As ClientAddressRow In alAddresses

			If GlobalApp.ClientPreviousAddressExists(2,
			 drAddress.FlatNumber, drAddress.HouseNumber, drAddress.HouseName, drAddress.Street,
			  drAddress.District, drAddress.Town, drAddress.County, drAddress.Postcode) = False Then

				' The fields set here leave out the address itself: ClientAddressUID links to the
				' App1 row's UID, with a fresh UID, the previous-address type and Client 2.
				Dim drNewRow As ClientAddressesRow = ClientData.DB.ClientAddresses.NewClientAddressesRow
				With drNewRow
					.ClientAddressUID = drAddress.UID
					.ClientRef = ClientData.ClientRef
					.UID = DataAccess.uniqueKey
					.Address_Type = AddressTypes.Previous_Address.ToString()
					' Created_By falls back to Client when no current user reference is set.
					If GlobalApp.User.CurrentUserRef IsNot Nothing Then
						.Created_By = GlobalApp.User.GetUser(GlobalApp.User.CurrentUserRef).User_Name
					Else
						.Created_By = "Client"
					End If

					.Created_Date = Now()
					.Client = 2
				End With

				ClientData.DB.ClientAddresses.AddClientAddressesRow(drNewRow)

				blnOneOrMoreCopied = True
			Else
				strPreviousAddressCopyStatus = "Some App1 previous addresses were not copied as they already exist for App2."
			End If
		Next

		alAddresses = Nothing

		If strPreviousAddressCopyStatus <> String.Empty Then
			DataAccess.MsgBox(strPreviousAddressCopyStatus, MsgBoxStyle.Information, "The Key")
		End If

		' Revalidation runs only when at least one row was added.
		If blnOneOrMoreCopied = True Then ClientAdditionalLanvalor.ForceFactFindControlValidating()


	End Sub

#End Region

End Class
End Namespace
