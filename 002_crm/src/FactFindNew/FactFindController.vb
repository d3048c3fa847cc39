' Coordinates a fact-find form. It wires the form's section controls, tab pages and type check
' boxes to this controller, loads and saves one client's data through every section, and keeps the
' visible tabs matched to the mortgage, loan and insurance boxes. The constructor assigns the
' form, which captures each control and subscribes to its events. LoadData then fills the sections
' with Loading set, so check-box changes, validation and saving stay quiet until
' FactFindTypeChange rebuilds the type string and tabs. After that, box clicks rebuild the type,
' and tab switches run DoPageValidation, which sets each tab's complete icon, raises change events
' only when a result differs from the last one raised, and saves. FieldChange relays a bound
' field's change from one section to the others, and several branches differ for the Pink and
' GraceStaff CD versions.
Imports crm.FormValidate

Namespace FactFindNew

    ''' <summary>
    ''' Works through the FactFind form passed to the constructor and the controls that form
    ''' exposes; Dispose detaches the handlers this class attached to them.
    ''' </summary>
    Public Class FactFindController
        Implements IFactFindController
        Implements IDisposable

#Region "Public interface"

        ''' <summary>
        ''' Raised from DoPageValidation only when the all-pages result differs from the last value
        ''' raised, so the first evaluation always raises.
        ''' </summary>
        Public Event OnAllCompleteChanged(ByVal blnComplete As Boolean) Implements IFactFindController.OnAllCompleteChanged
        ''' <summary>
        ''' Raised from DoPageValidation only when the new mortgage page result changes; the first
        ''' evaluation always raises.
        ''' </summary>
        Public Event OnNewMortgageCompleteChanged(ByVal blnComplete As Boolean) Implements IFactFindController.OnNewMortgageCompleteChanged
        ''' <summary>
        ''' Raised by FactFindTypeChange when the rebuilt type string differs from the previous one,
        ''' including on the first call.
        ''' </summary>
        Public Event OnFactFindTypeChanged(ByVal strFactFindType As String) Implements IFactFindController.OnFactFindTypeChanged

#End Region

#Region "Constructor"

        Friend Sub New(ByVal pobjFactFind As FactFind)
            ' The list must exist before FactFind is assigned, because assigning FactFind runs the
            ' section setters and those setters add to this list.
            Me.FieldBindingClients = New List(Of IFieldBinding)
            ' Assigning the form captures all its controls and subscribes to their events; see the
            ' FactFind setter.
            Me.FactFind = pobjFactFind
            ' The tab manager is built over the same TabControl1 that the FactFind setter
            ' captures.
            Me._objTabManager = New crm.TabControlManager(pobjFactFind.TabControl1)
        End Sub

#End Region

#Region "Implement IDisposable"

        'This code added by Visual Basic to correctly implement the disposable pattern.
        Protected Overridable Sub Dispose(ByVal disposing As Boolean) Implements IFactFindController.Dispose
            ' Handlers are detached only on the first explicit Dispose(True); a second call finds
            ' the flag set and does nothing.
            If Not Me.DisposedValue Then
                ' Each RemoveHandler below pairs with an AddHandler in a property setter or in
                ' LoadData, so after this the form's controls no longer call into this controller.
                If disposing Then
                    'Unhandle events from the controls on the form
                    RemoveHandler _objFinancialsControl.BudgetPlannerStarted, AddressOf FinancialsControlBudgetPlannerStartedHandler
                    RemoveHandler _objFinancialsControl.CurrentMortCreated, AddressOf FinancialsControlCurrentMortCreatedHandler
                    RemoveHandler _objFinancialsControl.FieldChange, AddressOf FieldChange
                    RemoveHandler _objFinancialsControl.FactFindControlValidating, AddressOf FactFindControlValidating
                    RemoveHandler Me._objCurrentMortgageControl.FieldChange, AddressOf Me.FieldChange
                    RemoveHandler _objTabControl.SelectedIndexChanged, AddressOf Me.TabControlSelectedIndexChangedHandler
                    RemoveHandler _objMortgageCheckBox.CheckedChanged, AddressOf MortgageCheckBoxCheckedChangedHandler
                    RemoveHandler _objLoanCheckBox.CheckedChanged, AddressOf LoanCheckBoxCheckedChangedHandler
                    RemoveHandler _objGICheckbox.CheckedChanged, AddressOf GICheckBoxCheckedChangedHandler
                    RemoveHandler _objGI2Checkbox.CheckedChanged, AddressOf GI2CheckBoxCheckedChangedHandler
                    RemoveHandler _objClientAdditionalControl.FieldChange, AddressOf FieldChange
                    RemoveHandler _objClientAdditionalControl.FactFindControlValidating, AddressOf FactFindControlValidating
                    RemoveHandler _objInsuranceNeedsControl.FieldChange, AddressOf FieldChange
                    RemoveHandler _objInsuranceNeedsControl.FactFindControlValidating, AddressOf FactFindControlValidating
                    RemoveHandler _objNewMortgageControl.FieldChange, AddressOf FieldChange
                    RemoveHandler _objProductListControl.FieldChange, AddressOf FieldChange
                    ' The validating handlers of the NewMortgage, Employment, CurrentMortgage and
                    ' MortPrefs sections are attached in LoadData (MortPrefs also in its setter),
                    ' and these lines remove them.
                    RemoveHandler _objNewMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
                    RemoveHandler _objEmploymentControl.FactFindControlValidating, AddressOf FactFindControlValidating
                    RemoveHandler _objCurrentMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
                    RemoveHandler _objMortPrefControl.FactFindControlValidating, AddressOf FactFindControlValidating
                End If
            End If
            ' The flag is set even when disposing is False, so any later call skips the detach
            ' block.
            Me.DisposedValue = True

        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            ' Tells the runtime no finalizer needs to run for this object, since cleanup has been
            ' done.
            GC.SuppressFinalize(Me)
        End Sub


#End Region

#Region "State variables"

        Private _blnDisposedValue As Boolean = False
        ''' <summary>
        ''' True while LoadData runs. The check-box handlers, ValidateTabPages and the SaveData call
        ''' in DoPageValidation all test it so that loading neither rebuilds the type nor saves.
        ''' </summary>
        Private _blnLoading As Boolean = False
        ''' <summary>
        ''' Holds the built type string, for example "Mortgage", "Secured LoanGI" or, for Pink,
        ''' "MortgageProtGI"; an empty string means no box is checked.
        ''' </summary>
        Private _strFactFindType As String
        Private _objFactFind As FactFind
        Private _objClientData As crmDBA.Client
        ''' <summary>
        ''' Each section control that implements IFieldBinding (MortPrefs is added unconditionally),
        ''' in the order the FactFind setter assigns them; FieldChange broadcasts over this list.
        ''' </summary>
        Private _objFieldBindingClients As List(Of IFieldBinding)
        Private _objTabManager As crm.TabControlManager
        ''' <summary>
        ''' Defaults to True and is handed to NewMortgageControl inside LoadData, so it has to be
        ''' set before LoadData to take effect there.
        ''' </summary>
        Private _ShowIntegrationButtons As Boolean = True
        ''' <summary>
        ''' These three are declared As Object so they start as Nothing. The first comparison in
        ''' FactFindTypeChange or DoPageValidation can then never match, which forces the first
        ''' event of each kind to fire; after that they hold the last String or Boolean raised.
        ''' </summary>
        Private mobjLastFactFindType As Object = Nothing
        Private mobjLastAllComplete As Object = Nothing
        Private mobjLastNewMortgageComplete As Object = Nothing

        Protected Property DisposedValue() As Boolean
            Get
                Return Me._blnDisposedValue
            End Get
            Set(ByVal value As Boolean)
                Me._blnDisposedValue = value
            End Set
        End Property

        Protected Property Loading() As Boolean
            Get
                Return Me._blnLoading
            End Get
            Set(ByVal value As Boolean)
                Me._blnLoading = value
            End Set
        End Property

        ''' <summary>
        ''' LoadData and FactFindTypeChange write it, and SaveData stores it in the first Client2
        ''' row.
        ''' </summary>
        Protected Overridable Property FactFindType() As String Implements IFactFindController.FactFindType
            Get
                Return Me._strFactFindType
            End Get
            Set(ByVal value As String)
                Me._strFactFindType = value
            End Set
        End Property

        Protected Property FieldBindingClients() As List(Of IFieldBinding)
            Get
                Return Me._objFieldBindingClients
            End Get
            Set(ByVal value As List(Of IFieldBinding))
                Me._objFieldBindingClients = value
            End Set
        End Property

        ''' <summary>
        ''' Set by LoadData; every section, the notes and the sale description read the client
        ''' through it.
        ''' </summary>
        Protected Overridable Property ClientData() As crmDBA.Client Implements IFactFindController.ClientData
            Get
                Return Me._objClientData
            End Get
            Set(ByVal value As crmDBA.Client)
                Me._objClientData = value
            End Set
        End Property

#End Region

#Region "Controls on the form"

        Private _objClientAdditionalControl As ClientAdditional
        Private _objEmploymentControl As Employment
        Private WithEvents _objInsuranceNeedsControl As Insurance.InsuranceNeeds
        Private _objFinancialsControl As Financials
        Private _objCurrentMortgageControl As CurrentMortgage
        Private _objNewMortgageControl As NewMortgage
        Private _objProductListControl As ProductList
        Private _objNotesControl As Notes
        Private _objMortPrefControl As MortPrefs
        Private _objTabControl As TabControl

        Private _objMortPrefTabPage As TabPage
        Private _objNewMortTabPage As TabPage
        Private _objCurMortTabPage As TabPage
        Private _objInsureTabPage As TabPage
        Private _objPlansTabPage As TabPage
        Private _objClientTabPage As TabPage
        Private _objEmployTabPage As TabPage
        Private _objNotesTabPage As TabPage
        Private _objFinancialsTabPage As TabPage

        Private _objMortgageCheckBox As CheckBox
        Private _objLoanCheckBox As CheckBox
        Private _objGICheckbox As CheckBox
        Private _objGI2Checkbox As CheckBox

#End Region

#Region "Properties"

        ''' <summary>
        ''' Reflects the type from the most recent LoadData or FactFindTypeChange, not the current
        ''' check-box state if those have not run since.
        ''' </summary>
        Protected Overridable ReadOnly Property FactFindTypeIsMortgage() As Boolean Implements IFactFindController.FactFindTypeIsMortgage
            Get
                Return IsMortgage(Me.FactFindType)
            End Get
        End Property

        ''' <summary>
        ''' Read only in LoadData, where it is passed to NewMortgageControl before that control
        ''' loads, so a later change reaches the control only on the next LoadData.
        ''' </summary>
        Protected Friend Property ShowIntegrationButtons() As Boolean Implements IFactFindController.ShowIntegrationButtons
            Get
                Return Me._ShowIntegrationButtons
            End Get
            Set(ByVal value As Boolean)
                Me._ShowIntegrationButtons = value
            End Set
        End Property

#End Region

#Region "Public interface"

        ''' <summary>
        ''' Fills every section from one client and rebuilds the tabs. Loading stays True until the
        ''' type and tab set are settled, so the check boxes set here do not rebuild tabs or save on
        ''' their own.
        ''' </summary>
        Public Overridable Sub LoadData(ByVal pobjClientData As crmDBA.Client) Implements IFactFindController.LoadData

            Me.Loading = True
            Me.ClientData = pobjClientData
            ' Published to the global before any section loads.
            g_ffClientData = Me.ClientData

            Me.ClientAdditionalControl.LoadData(Me._objClientData)
            Me.EmploymentControl.LoadData(Me._objClientData)

            'no insurance section for own green workerbases
            Dim myCDversionApp As crmDBA.SystemInfo.UserSettings.eCDversion = crm.GlobalApp.User.UserSettings.GetCDversion
            ' For Pink the insurance section is loaded later, after the Pink flags
            ' are set, so this load is skipped for that version.
            If myCDversionApp <> crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
                Me.InsuranceNeedsControl.LoadData(Me._objClientData)
            End If

            Me.FinancialsControl.LoadData(Me._objClientData)
            Me.CurrentMortgageControl.LoadData(Me._objClientData)
            ' Must come before NewMortgageControl.LoadData so the control loads with the current
            ' setting.
            Me.NewMortgageControl.ShowIntegrationButtons = Me._ShowIntegrationButtons
            Me.NewMortgageControl.LoadData(Me._objClientData)

            Me.NotesControl.SalesInfoUID = ClientData.CurrentSalesInfoUID
            ' Notes are read-only if either the client or the current sale is read-only.
            Me.NotesControl.ReadOnly = ClientData.ClientReadOnly Or ClientData.IsCurrentSaleReadOnly
            Me.NotesControl.LoadNotes(Me._objClientData, "")

            ' These five pages are taken out here, and FactFindTypeChange adds back only the ones
            ' the type needs; the Client, Employ, Financials and Notes pages are left in place.
            Me.TabControl.TabPages.Remove(Me.MortPrefTabPage)
            Me.TabControl.TabPages.Remove(Me.NewMortTabPage)
            Me.TabControl.TabPages.Remove(Me.CurMortTabPage)
            Me.TabControl.TabPages.Remove(Me.InsureTabPage)
            Me.TabControl.TabPages.Remove(Me.PlansTabPage)

            ' The stored type only seeds the check boxes; FactFindTypeChange later rebuilds the
            ' type from those boxes, and the result can differ from the stored string.
            FactFindType = ClientData.DB.Client2.Item(0).FactFindType
            Me.ClientData.FactFindType = Me.FactFindType

            Dim blnMortgage As Boolean = IsMortgage(Me.FactFindType)
            Dim blnSecuredLoan As Boolean = IsSecuredLoan(Me.FactFindType)
            Dim blnProtection As Boolean = IsProtection(Me.FactFindType)

            ' Setting Checked fires the CheckedChanged handlers, but with Loading True they only
            ' keep Mortgage and Loan exclusive; FactFindTypeChange is not called.
            Me.MortgageCheckBox.Checked = blnMortgage
            Me.LoanCheckBox.Checked = blnSecuredLoan
            ' In client mode the type boxes are locked. With no stored type, Mortgage is forced
            ' on, so FactFindTypeChange later yields "Mortgage".
            If Me.ClientData.ClientMode Then
                Me.MortgageCheckBox.Enabled = False
                Me.LoanCheckBox.Enabled = False
                Me.GICheckbox.Enabled = False
                If Not Me.GI2Checkbox Is Nothing Then
                    Me.GI2Checkbox.Enabled = False
                End If
                'client can do mortgage only
                If Me.FactFindType = "" Then
                    MortgageCheckBox.Checked = True
                End If
            End If

            ' For Pink the boxes are set by substring. For example, "MortgageProtGI" checks both
            ' GICheckbox (Protection) and GI2Checkbox, while "Mortgage" checks neither. Each check
            ' fires its handler, and in Pink that handler reloads the insurance section even
            ' during load.
            If crmDBA.SystemInfo.UserSettings.eCDversion.Pink = crm.GlobalApp.User.UserSettings.GetCDversion Then
                If Me.FactFindType.Contains("GI") Then
                    crm.GlobalApp.Pink_chkGI = True
                    Me.GI2Checkbox.Checked = True
                    ' GI2Checkbox stays editable only outside client mode, with the client
                    ' editable and the current sale not read-only.
                    GI2Checkbox.Enabled = (Not _objClientData.ClientMode) And (Not _objClientData.ClientReadOnly) And Not _objClientData.IsCurrentSaleReadOnly
                Else
                    crm.GlobalApp.Pink_chkGI = False
                End If

                If Me.FactFindType.Contains("Prot") Then
                    crm.GlobalApp.Pink_chkIP = True
                    Me.GICheckbox.Checked = True
                Else
                    crm.GlobalApp.Pink_chkIP = False
                End If

                'Recall loadData to align Conditions for buttons Plans and FF clients Indebted and other amounts to indebted
                Me.InsuranceNeedsControl.LoadData(Me._objClientData)
            Else
                ' Outside Pink, protection maps straight to GICheckbox, and the global Pink_chkIP
                ' mirrors it.
                Me.GICheckbox.Checked = blnProtection
                crm.GlobalApp.Pink_chkIP = Me.GICheckbox.Checked
            End If

            ' If this changes the selection, SelectedIndexChanged runs DoPageValidation, which
            ' cannot save yet because Loading is still True.
            Me.TabControl.SelectedTab = Me.ClientTabPage

            Me.ProductListControl.LoadData(Me._objClientData)
            crm.GlobalApp.User.HideControls(Me._objFactFind)

            'special rules for different workerbases
            Select Case crm.GlobalApp.User.UserSettings.GetCDversion
                Case crmDBA.SystemInfo.UserSettings.eCDversion.Pink
                    ' A stored "GI_Checked" sales value overrides the GI2 state derived from the
                    ' type. Any other value, including none, leaves the box as set above.
                    ' GI2CheckBoxCheckedChangedHandler writes this value.
                    If ClientData.GetSalesRelatedValue("GI_Checked") = "True" Then
                        Me.GI2Checkbox.Checked = True
                    End If

                    If ClientData.GetSalesRelatedValue("GI_Checked") = "False" Then
                        Me.GI2Checkbox.Checked = False
                    End If
                Case crmDBA.SystemInfo.UserSettings.eCDversion.GraceStaff
                    'employment tab first in tabcontrol workarround
                    Me.TabControl.TabPages.Remove(EmployTabPage)
                    ' Remove followed by Insert(1) moves the Employ page to the second position,
                    ' wherever it was before.
                    Me.TabControl.TabPages.Insert(1, EmployTabPage)

                    'no loan
                    Me.LoanCheckBox.Visible = False
                    ' For GraceStaff the loan box is both hidden and disabled, so a secured loan
                    ' type cannot be chosen there.
                    Me.LoanCheckBox.Enabled = False
            End Select

            'remove afforability and lanvalor tabs
            Me.TabControl.TabPages.Remove(Me.FactFind.TabAffordabilityLanvalor)
            Me.TabControl.TabPages.Remove(Me.FactFind.TabClientLanvalor)
            Me.TabControl.TabPages.Remove(Me.FactFind.TabFinancialsLanvalor)
            Me.TabControl.TabPages.Remove(Me.FactFind.TabEmployLanvalor)
            Me.TabControl.TabPages.Remove(Me.FactFind.TabCurMortLanvalor)
            Me.TabControl.TabPages.Remove(Me.FactFind.TabNewMortgLanvalor)

            ' A user setting of "True" hides the box. For Pink this is the Protection
            ' box.
            Me.GICheckbox.Visible = Not crm.GlobalApp.User.GetValue("HideInsuranceFactFind", "") = "True"
            ' Enabled needs the setting not to be "True", the client editable, no client mode and
            ' the sale not read-only. An absent setting defaults to "" and keeps the box shown.
            Me.GICheckbox.Enabled = Not crm.GlobalApp.User.GetValue("HideInsuranceFactFind", "") = "True" And Not Me._objClientData.ClientReadOnly And Not Me._objClientData.ClientMode And Not Me._objClientData.IsCurrentSaleReadOnly

            ' Any earlier subscription is removed first, so each is attached once and Dispose
            ' removes it.
            RemoveHandler _objEmploymentControl.FactFindControlValidating, AddressOf FactFindControlValidating
            AddHandler _objEmploymentControl.FactFindControlValidating, AddressOf FactFindControlValidating
            RemoveHandler _objCurrentMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
            AddHandler _objCurrentMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
            RemoveHandler MortPrefControl.FactFindControlValidating, AddressOf FactFindControlValidating
            AddHandler MortPrefControl.FactFindControlValidating, AddressOf FactFindControlValidating
            RemoveHandler _objNewMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
            AddHandler _objNewMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating

            ' Builds the type string and tab set from the now-final boxes. It raises
            ' OnFactFindTypeChanged when the string differs from the last one raised, which is
            ' always the case on the first load.
            Me.FactFindTypeChange()
            ' Runs while Loading is still True, so ValidateTabPages returns False and nothing is
            ' saved; any OnAllCompleteChanged raised during load carries False.
            Me.DoPageValidation()

            Me.Loading = False
            ' With Loading cleared, this sets every tab's complete icon. Its result is not raised
            ' as an event, so OnAllCompleteChanged catches up on the next DoPageValidation.
            Me.ValidateTabPages()

        End Sub

        ''' <summary>
        ''' Saves each section in turn, then writes the type to the first Client2 row and updates
        ''' the sale description. DoPageValidation also calls it on every validation outside load.
        ''' </summary>
        Public Overridable Sub SaveData() Implements IFactFindController.SaveData

            Me.MortPrefControl.SaveData()
            Me.ClientAdditionalControl.SaveData()
            Me.EmploymentControl.SaveData()
            Me.FinancialsControl.SaveData()
            Me.CurrentMortgageControl.SaveMortgage()
            Me.NewMortgageControl.SaveData()
            Me.InsuranceNeedsControl.SaveData()
            Me.NotesControl.SaveNotesSettings()
            crmDBA.DataAccess.updateString(Me.ClientData.DB.Client2.Item(0), "FactFindType", Me.FactFindType)

            'Now every change to ff will reflect to current sale info comment

            SetCurrentSaleDescription()
        End Sub

#End Region

#Region "Sale description"

        ''' <summary>
        ''' Only a description that is blank or still starts with "New Sale" is rewritten, so text
        ''' entered by the user is kept. Select Case True takes the first true case: the loan
        ''' purpose path when the new mortgage loan type box is enabled, otherwise the insurance
        ''' path if the TabInsure page is shown.
        ''' </summary>
        Protected Sub SetCurrentSaleDescription()
            Dim strAddress, strPurpose, strInsurances As String

            With ClientData
                If .CurrentSalesInfoRow.Description.StartsWith("New Sale") OrElse .CurrentSalesInfoRow.Description.Trim.Length = 0 Then
                    Select Case True
                        Case LoanPurposeFieldIsAvailable()
                            strPurpose = String.Empty
                            If .MortgageFactFindRow IsNot Nothing AndAlso Not .MortgageFactFindRow.IsLoan_PurposeNull Then
                                strPurpose = .MortgageFactFindRow.Loan_Purpose.Trim
                            End If

                            strAddress = String.Empty
                            If .PropertyFactFindRow IsNot Nothing AndAlso Not .PropertyFactFindRow.IsAddress_Line1Null Then
                                strAddress = .PropertyFactFindRow.Address_Line1.Trim
                            End If

                            ' Both parts must be non-empty. A purpose P and address line A give
                            ' "P, A"; if either is missing or null, the description stays as it
                            ' was.
                            If strPurpose.Length > 0 And strAddress.Length > 0 Then
                                .CurrentSalesInfoRow.Description = String.Format("{0}, {1}", strPurpose, strAddress)
                            End If
                        ' Matches the page by its Name, so it is true only while that page is in
                        ' the tab control.
                        Case TabControlContainsPageName("TabInsure")
                            strInsurances = InsuranceNeedsControl.SelectedInsurancesDescription
                            ' An empty insurance summary leaves the existing description
                            ' unchanged.
                            If strInsurances.Length > 0 Then
                                .CurrentSalesInfoRow.Description = strInsurances
                            End If
                    End Select
                End If
            End With
        End Sub

        ''' <summary>
        ''' Returns False when no page has the name, because the function result is never assigned
        ''' in that case and defaults to False.
        ''' </summary>
        Private Function TabControlContainsPageName(ByVal PageName As String) As Boolean
            For Each objPage As TabPage In TabControl.TabPages
                If objPage.Name = PageName Then
                    TabControlContainsPageName = True
                    Exit For
                End If
            Next
        End Function

        ''' <summary>
        ''' The base version treats the loan purpose as available exactly when the new mortgage
        ''' control's loan type box is enabled.
        ''' </summary>
        Protected Overridable Function LoanPurposeFieldIsAvailable() As Boolean
            Return NewMortgageControl.cboLoanType.Enabled
        End Function

#End Region

#Region "Control management"

        ''' <summary>
        ''' Assigning the form captures every section control, tab page and check box. The section
        ''' and check-box setters subscribe to events and register binding clients, so assigning a
        ''' second time doubles each subscription and list entry.
        ''' </summary>
        Protected Overridable Property FactFind() As FactFind
            Get
                Return Me._objFactFind
            End Get
            Set(ByVal value As FactFind)
                Me._objFactFind = value
                ' The order of these assignments is the order of the bound controls in
                ' FieldBindingClients, and so the order in which FieldChange notifies them.
                ClientAdditionalControl = Me._objFactFind.ClientAdditonal1
                EmploymentControl = Me._objFactFind.Employment
                InsuranceNeedsControl = Me._objFactFind.InsuranceNeeds
                FinancialsControl = Me._objFactFind.Financials1
                CurrentMortgageControl = Me._objFactFind.CurrentMortgage1
                NewMortgageControl = Me._objFactFind.NewProperty1
                NotesControl = Me._objFactFind.Notes1
                ProductListControl = Me._objFactFind.ProductList1
                MortPrefControl = Me._objFactFind.MortPrefs1
                TabControl = Me._objFactFind.TabControl1
                MortPrefTabPage = Me._objFactFind.TabMortPref
                NewMortTabPage = Me._objFactFind.TabNewMort
                CurMortTabPage = Me._objFactFind.TabCurMort
                InsureTabPage = Me._objFactFind.TabInsure
                PlansTabPage = Me._objFactFind.TabPlans
                ClientTabPage = Me._objFactFind.TabClient1
                EmployTabPage = Me._objFactFind.TabEmploy
                NotesTabPage = Me._objFactFind.TabNotes
                FinancialsTabPage = Me._objFactFind.TabFinancials
                MortgageCheckBox = Me._objFactFind.chkMortgage
                LoanCheckBox = Me._objFactFind.chkLoan
                GICheckbox = Me._objFactFind.chkGI
                GI2Checkbox = Me._objFactFind.chkGI2
            End Set
        End Property

        Protected Property ClientAdditionalControl() As ClientAdditional
            Get
                Return Me._objClientAdditionalControl
            End Get
            Set(ByVal value As ClientAdditional)
                Me._objClientAdditionalControl = value
                ' The control joins the broadcast list only if it implements IFieldBinding, but
                ' its FieldChange event is subscribed either way.
                If TypeOf Me._objClientAdditionalControl Is IFieldBinding Then
                    Me.FieldBindingClients.Add(DirectCast(Me._objClientAdditionalControl, IFieldBinding))
                End If
                AddHandler Me._objClientAdditionalControl.FieldChange, AddressOf FieldChange
                AddHandler Me._objClientAdditionalControl.FactFindControlValidating, AddressOf FactFindControlValidating
            End Set
        End Property

        Protected Property EmploymentControl() As Employment
            Get
                Return Me._objEmploymentControl
            End Get
            Set(ByVal value As Employment)
                ' No handlers are attached here; the Employment validating handler is attached in
                ' LoadData.
                Me._objEmploymentControl = value
            End Set
        End Property

        Protected Property InsuranceNeedsControl() As FactFindNew.Insurance.InsuranceNeeds
            Get
                Return Me._objInsuranceNeedsControl
            End Get
            Set(ByVal value As FactFindNew.Insurance.InsuranceNeeds)
                Me._objInsuranceNeedsControl = value
                ' Gives the insurance section a reference to this controller.
                Me._objInsuranceNeedsControl.FactFindController = Me
                If TypeOf Me._objInsuranceNeedsControl Is IFieldBinding Then
                    Me.FieldBindingClients.Add(DirectCast(Me._objInsuranceNeedsControl, IFieldBinding))
                End If
                AddHandler Me._objInsuranceNeedsControl.FieldChange, AddressOf FieldChange
                AddHandler Me._objInsuranceNeedsControl.FactFindControlValidating, AddressOf FactFindControlValidating
            End Set
        End Property

        Protected Property FinancialsControl() As Financials
            Get
                Return Me._objFinancialsControl
            End Get
            Set(ByVal value As Financials)
                Me._objFinancialsControl = value
                ' BudgetPlannerStarted and CurrentMortCreated are subscribed only for the
                ' financials section.
                AddHandler Me._objFinancialsControl.BudgetPlannerStarted, AddressOf FinancialsControlBudgetPlannerStartedHandler
                AddHandler Me._objFinancialsControl.CurrentMortCreated, AddressOf FinancialsControlCurrentMortCreatedHandler
                AddHandler Me._objFinancialsControl.FactFindControlValidating, AddressOf FactFindControlValidating

                If TypeOf Me._objFinancialsControl Is IFieldBinding Then
                    Me.FieldBindingClients.Add(DirectCast(Me._objFinancialsControl, IFieldBinding))
                End If
                AddHandler Me._objFinancialsControl.FieldChange, AddressOf FieldChange
            End Set
        End Property

        Protected Property CurrentMortgageControl() As CurrentMortgage
            Get
                Return Me._objCurrentMortgageControl
            End Get
            Set(ByVal value As CurrentMortgage)
                ' The CurrentMortgage validating handler is attached in LoadData, not here.
                Me._objCurrentMortgageControl = value
                If TypeOf Me._objCurrentMortgageControl Is IFieldBinding Then
                    Me.FieldBindingClients.Add(DirectCast(Me._objCurrentMortgageControl, IFieldBinding))
                End If
                AddHandler Me._objCurrentMortgageControl.FieldChange, AddressOf FieldChange
            End Set
        End Property

        Protected Property NewMortgageControl() As NewMortgage
            Get
                Return Me._objNewMortgageControl
            End Get
            Set(ByVal value As NewMortgage)
                ' The NewMortgage validating handler is attached in LoadData, not here.
                Me._objNewMortgageControl = value
                If TypeOf Me._objNewMortgageControl Is IFieldBinding Then
                    Me.FieldBindingClients.Add(DirectCast(Me._objNewMortgageControl, IFieldBinding))
                End If
                AddHandler Me._objNewMortgageControl.FieldChange, AddressOf FieldChange
            End Set
        End Property

        Protected Property NotesControl() As Notes
            Get
                Return Me._objNotesControl
            End Get
            Set(ByVal value As Notes)
                ' Notes takes no part in field binding or validation events.
                Me._objNotesControl = value
            End Set
        End Property

        Protected Property ProductListControl() As ProductList
            Get
                Return Me._objProductListControl
            End Get
            Set(ByVal value As ProductList)
                Me._objProductListControl = value
                If TypeOf Me._objProductListControl Is IFieldBinding Then
                    Me.FieldBindingClients.Add(DirectCast(Me._objProductListControl, IFieldBinding))
                End If
                AddHandler Me._objProductListControl.FieldChange, AddressOf FieldChange
            End Set
        End Property

        Protected Property MortPrefControl() As MortPrefs
            Get
                Return Me._objMortPrefControl
            End Get
            Set(ByVal value As MortPrefs)
                Me._objMortPrefControl = value
                ' Added with a direct cast and no type test, so the MortPrefs control is required
                ' to implement IFieldBinding; only its validating event is subscribed here.
                Me.FieldBindingClients.Add(DirectCast(Me._objMortPrefControl, IFieldBinding))
                AddHandler Me._objMortPrefControl.FactFindControlValidating, AddressOf FactFindControlValidating
            End Set
        End Property

        Protected Property TabControl() As TabControl
            Get
                Return Me._objTabControl
            End Get
            Set(ByVal value As TabControl)
                Me._objTabControl = value
                ' Every change of the selected page runs DoPageValidation through this handler.
                AddHandler Me._objTabControl.SelectedIndexChanged, AddressOf Me.TabControlSelectedIndexChangedHandler
            End Set
        End Property

        Protected Property MortPrefTabPage() As TabPage
            Get
                Return Me._objMortPrefTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objMortPrefTabPage = value
            End Set
        End Property

        Protected Property NewMortTabPage() As TabPage
            Get
                Return Me._objNewMortTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objNewMortTabPage = value
            End Set
        End Property

        Protected Property CurMortTabPage() As TabPage
            Get
                Return Me._objCurMortTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objCurMortTabPage = value
            End Set
        End Property

        Protected Property InsureTabPage() As TabPage
            Get
                Return Me._objInsureTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objInsureTabPage = value
            End Set
        End Property

        Protected Property PlansTabPage() As TabPage
            Get
                Return Me._objPlansTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objPlansTabPage = value
            End Set
        End Property

        Protected Property ClientTabPage() As TabPage
            Get
                Return Me._objClientTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objClientTabPage = value
            End Set
        End Property

        Protected Property EmployTabPage() As TabPage
            Get
                Return Me._objEmployTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objEmployTabPage = value
            End Set
        End Property

        Protected Property NotesTabPage() As TabPage
            Get
                Return Me._objNotesTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objNotesTabPage = value
            End Set
        End Property

        Protected Property FinancialsTabPage() As TabPage
            Get
                Return Me._objFinancialsTabPage
            End Get
            Set(ByVal value As TabPage)
                Me._objFinancialsTabPage = value
            End Set
        End Property

        Protected Property MortgageCheckBox() As CheckBox
            Get
                Return Me._objMortgageCheckBox
            End Get
            Set(ByVal value As CheckBox)
                Me._objMortgageCheckBox = value
                ' The Mortgage and Loan handlers keep these two boxes mutually exclusive.
                AddHandler Me._objMortgageCheckBox.CheckedChanged, AddressOf MortgageCheckBoxCheckedChangedHandler
            End Set
        End Property

        Protected Property LoanCheckBox() As CheckBox
            Get
                Return Me._objLoanCheckBox
            End Get
            Set(ByVal value As CheckBox)
                Me._objLoanCheckBox = value
                AddHandler Me._objLoanCheckBox.CheckedChanged, AddressOf LoanCheckBoxCheckedChangedHandler
            End Set
        End Property

        Protected Property GICheckbox() As CheckBox
            Get
                Return Me._objGICheckbox
            End Get
            Set(ByVal value As CheckBox)
                Me._objGICheckbox = value
                AddHandler Me._objGICheckbox.CheckedChanged, AddressOf GICheckBoxCheckedChangedHandler
            End Set
        End Property

        Private Property GI2Checkbox() As CheckBox
            Get
                Return Me._objGI2Checkbox
            End Get
            Set(ByVal value As CheckBox)
                Me._objGI2Checkbox = value
                AddHandler Me._objGI2Checkbox.CheckedChanged, AddressOf GI2CheckBoxCheckedChangedHandler
            End Set
        End Property

#End Region

#Region "Events"

        Protected Sub FieldChange(sender As Object, pintApplicant As Integer, pobjFieldBinding As FieldBinding, pobjValue As Object, pobjValueType As Type)
            ' If a FieldBinding control that I'm managing changes, push the change to all the other
            ' bound controls. (Uses the Mediator pattern)

            Dim objBoundControl As IFieldBinding

            ' The sender is skipped by reference, so a control never receives its own change back.
            ' A sender that is not in the list still reaches every listed control.
            For Each objBoundControl In Me.FieldBindingClients
                If sender IsNot objBoundControl Then
                    ' BindField takes the binding before the applicant number, the reverse of this
                    ' handler's parameter order.
                    objBoundControl.BindField(sender, pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)
                End If
            Next

        End Sub

        ''' <summary>
        ''' Rebuilds the type string and description from the check boxes, passes the type to four
        ''' sections, and adds or removes tab pages to match. The local FactFindType hides the
        ''' property of the same name, so the property is reached only through Me.
        ''' </summary>
        Protected Overridable Sub FactFindTypeChange()
            Dim FactFindType As String = ""
            Dim strDescription As String = ""
            If Me.MortgageCheckBox.Checked Then FactFindType = "Mortgage"
            ' Loan is tested after Mortgage, so Loan would win if both were checked; the check-box
            ' handlers keep both from being checked at once.
            If Me.LoanCheckBox.Checked Then FactFindType = "Secured Loan"
            strDescription = FactFindType

            If crm.GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
                If GICheckbox.Checked Then
                    ' In Pink, Mortgage with both boxes checked gives
                    ' "MortgageProtGI" and "Mortgage + Protection + General Insurance". In other
                    ' versions, Loan with GI gives "Secured LoanGI" and "Secured Loan + General
                    ' Insurance".
                    FactFindType &= "Prot"

                    'add divider
                    If strDescription.Length > 0 Then strDescription &= " + "
                    strDescription &= "Protection"
                End If

                If GI2Checkbox.Checked Then
                    FactFindType &= "GI"

                    'add divider
                    If strDescription.Length > 0 Then strDescription &= " + "
                    strDescription &= "General Insurance"
                End If
            Else
                ' Outside Pink only GICheckbox counts and adds "GI", so Mortgage with it gives
                ' "MortgageGI"; GI2Checkbox plays no part.
                If GICheckbox.Checked Then
                    FactFindType &= "GI"

                    'add divider
                    If strDescription.Length > 0 Then strDescription &= " + "
                    strDescription &= "General Insurance"
                End If
            End If

            Me.FactFindType = FactFindType
            Me.ClientData.FactFindType = FactFindType
            Me.ClientData.FactFindTypeDescription = strDescription
            ' An empty type (no box checked) hides the whole tab control and skips every page
            ' change; the sections keep whatever type they were last given.
            If FactFindType <> "" Then
                Me.ClientAdditionalControl.FactFindType = FactFindType
                Me.EmploymentControl.FactFindType = FactFindType
                Me.FinancialsControl.FactFindType = FactFindType
                Me.NewMortgageControl.FactFindType = FactFindType

                Me.TabControl.Visible = True
                ' Notes is removed here and appended again at the end of this block, so it follows
                ' every page added within the block.
                Me.TabControl.TabPages.Remove(Me.NotesTabPage)

                ' GraceStaff removes NewMort, Insure and Plans first, so they are re-added later
                ' in its own order: after CurMort and MortPref.
                If crm.GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.GraceStaff Then
                    If TabControl.TabPages.IndexOf(NewMortTabPage) <> -1 Then
                        TabControl.TabPages.Remove(NewMortTabPage)
                    End If
                    If TabControl.TabPages.IndexOf(InsureTabPage) <> -1 Then
                        TabControl.TabPages.Remove(InsureTabPage)
                    End If
                    If TabControl.TabPages.IndexOf(PlansTabPage) <> -1 Then
                        TabControl.TabPages.Remove(PlansTabPage)
                    End If
                End If

                ' The current mortgage page is shown for a mortgage or a secured loan and hidden
                ' for anything else.
                If IsMortgage(FactFindType) Or IsSecuredLoan(FactFindType) Then
                    If Not Me.TabControl.TabPages.IndexOf(Me.CurMortTabPage) > -1 Then
                        Me.TabControl.TabPages.Add(Me.CurMortTabPage)
                    End If
                Else
                    If Me.TabControl.TabPages.IndexOf(Me.CurMortTabPage) > -1 Then
                        Me.TabControl.TabPages.Remove(Me.CurMortTabPage)
                    End If
                End If

                ' Outside GraceStaff the new mortgage page is present for any non-empty type and
                ' keeps its position if already shown.
                If Not Me.TabControl.TabPages.IndexOf(Me.NewMortTabPage) > -1 Then
                    If Not crm.GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.GraceStaff Then
                        Me.TabControl.TabPages.Add(Me.NewMortTabPage)
                    End If
                End If

                ' Switching to mortgage adds MortPrefs and loads it; switching away removes the
                ' page and saves its data. Page titles are "New Mortgage" for a mortgage, "Loan
                ' Details" for a secured loan and "Property" for anything else, for example a
                ' GI-only type.
                If IsMortgage(FactFindType) Then
                    If Not Me.TabControl.TabPages.IndexOf(Me.MortPrefTabPage) > -1 Then
                        Me.TabControl.TabPages.Add(Me.MortPrefTabPage)
                        Me.MortPrefControl.LoadData(Me.ClientData)
                    End If
                    Me.NewMortTabPage.Text = "New Mortgage"
                Else
                    If Me.TabControl.TabPages.IndexOf(Me.MortPrefTabPage) > -1 Then
                        Me.TabControl.TabPages.Remove(Me.MortPrefTabPage)
                        Me.MortPrefControl.SaveData()
                    End If
                    Me.NewMortTabPage.Text = "Loan Details"
                    If Not IsSecuredLoan(FactFindType) Then
                        Me.NewMortTabPage.Text = "Property"
                    End If
                End If

                'for grace staff another order for the tab pages
                If Me.TabControl.TabPages.IndexOf(Me.NewMortTabPage) = -1 Then
                    ' The page was removed for GraceStaff at the top, so it is always appended
                    ' here, after CurMort and MortPref.
                    If crm.GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.GraceStaff Then
                        Me.TabControl.TabPages.Add(Me.NewMortTabPage)
                    End If
                End If

                ' Insure and Plans come and go together, and Plans is left out in client mode.
                ' They are added only when Insure is absent, so the pair is never added twice.
                If IsProtection(FactFindType) Then
                    If Not Me.TabControl.TabPages.IndexOf(Me.InsureTabPage) > -1 Then
                        Me.TabControl.TabPages.Add(Me.InsureTabPage)
                        If Not Me.ClientData.ClientMode Then
                            Me.TabControl.TabPages.Add(Me.PlansTabPage)
                        End If
                    End If
                Else
                    If Me.TabControl.TabPages.IndexOf(Me.InsureTabPage) > -1 Then
                        Me.TabControl.TabPages.Remove(Me.InsureTabPage)
                        Me.TabControl.TabPages.Remove(Me.PlansTabPage)
                    End If
                End If

                Me.TabControl.TabPages.Add(Me.NotesTabPage)
            Else
                Me.TabControl.Visible = False
            End If

            ' For Pink the layout is set on every call: sizes, box positions, the "Protection"
            ' label on GICheckbox, and the two global flags mirroring the boxes.
            If crm.GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
                Me.NewMortgageControl.Size = New Size(736, 550)
                Me.NewMortgageControl.TabProperty.Size = New Size(688, 620)
                Me.GI2Checkbox.Visible = True

                Me.GICheckbox.Text = "Protection"
                Me.GI2Checkbox.Location = New Point(240, 0)
                Me.LoanCheckBox.Location = New Point(352, 0)

                crm.GlobalApp.Pink_chkIP = Me.GICheckbox.Checked
                crm.GlobalApp.Pink_chkGI = Me.GI2Checkbox.Checked


                Me.EmploymentControl.Size = New Size(720, 600)
                Me.FinancialsControl.Size = New Size(720, 600)

                ' For Pink, either insurance box shows the insurance pages, not just
                ' protection.
                If Me.GICheckbox.Checked Or Me.GI2Checkbox.Checked Then
                    ' Pages added at this point land after Notes, which was appended above.
                    If Not Me.TabControl.TabPages.IndexOf(Me.InsureTabPage) > -1 Then
                        Me.TabControl.TabPages.Add(Me.InsureTabPage)
                        If Not Me.ClientData.ClientMode Then Me.TabControl.TabPages.Add(Me.PlansTabPage)
                    End If
                End If
            End If

            ' Skipped while the tabs are hidden; during load it returns at once because Loading is
            ' True.
            If Me.TabControl.Visible Then Me.ValidateTabPages()

            'Last FactFindType Changed.
            If FactFindType.Equals(mobjLastFactFindType) = False Then
                mobjLastFactFindType = FactFindType
                RaiseEvent_OnFactFindTypeChanged(FactFindType)
                Me.DoPageValidation()
            End If


        End Sub

        ''' <summary>
        ''' An event can be raised only inside its declaring class, so this method is how derived
        ''' classes raise OnFactFindTypeChanged.
        ''' </summary>
        Protected Sub RaiseEvent_OnFactFindTypeChanged(ByVal strFactFindType As String)
            RaiseEvent OnFactFindTypeChanged(strFactFindType)
        End Sub


        Protected Sub TabControlSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            ' With no pages there is nothing to validate, so no events fire and nothing is saved.
            If Me.TabControl.TabPages.Count > 0 Then
                Me.DoPageValidation()
            End If
        End Sub

        ''' <summary>
        ''' Runs on every page switch and after each type change. It refreshes icons, raises the two
        ''' completion events when their results change, records the first completion time, and
        ''' saves unless loading.
        ''' </summary>
        Protected Sub DoPageValidation()
            'Check if the selected page is the insurance page
            Dim blnNewProperty As Boolean
            Dim blnFullComplete As Boolean

            'Changed from tabPageIns to tabcontrolIns, a page already existed with that name
            If (Me.TabControl.SelectedTab Is Me.InsureTabPage) Then
                'Is the life insurance is selected then check the policy business is correct
                If Me.InsuranceNeedsControl.tabControlIns.SelectedTab Is Me.InsuranceNeedsControl.TabLifeSesame Then
                    Me.InsuranceNeedsControl.LifeTermDisplayed()
                End If
            End If

            ' This result drives only OnNewMortgageCompleteChanged; ValidateTabPages calls the
            ' same check again for the overall result.
            blnNewProperty = Me.ValidateNewMortgagePage()

            'Last NewMortageComplete
            If blnNewProperty.Equals(mobjLastNewMortgageComplete) = False Then
                mobjLastNewMortgageComplete = blnNewProperty
                RaiseEvent OnNewMortgageCompleteChanged(blnNewProperty)
            End If

            blnFullComplete = Me.ValidateTabPages()
            ' The first time every checked page is complete and at least one page shows, the
            ' completion time is recorded on the client.
            If blnFullComplete AndAlso Me.TabControl.TabPages.Count > 0 Then
                SetFactFindComplete()
            End If

            'Last AllComplete
            If blnFullComplete.Equals(mobjLastAllComplete) = False Then
                mobjLastAllComplete = blnFullComplete
                RaiseEvent OnAllCompleteChanged(blnFullComplete)
            End If

            ' Outside load every validation runs SaveData, so switching tabs saves all sections.
            If Me.Loading = False Then SaveData()

        End Sub

        ''' <summary>
        ''' True when the new mortgage page is not shown. Otherwise it mirrors
        ''' NewMortgageControl.IsComplete and sets the page icon to 1 (complete) or 0 (incomplete).
        ''' </summary>
        Protected Overridable Function ValidateNewMortgagePage() As Boolean

            ValidateNewMortgagePage = True
            If Me.TabControl.TabPages.Contains(Me.NewMortTabPage) Then
                If Me.NewMortgageControl.IsComplete Then
                    Me.NewMortTabPage.ImageIndex = 1

                Else
                    Me.NewMortTabPage.ImageIndex = 0
                    ValidateNewMortgagePage = False

                End If
            End If

        End Function

        ''' <summary>
        ''' While Loading it returns at once with the default False and leaves icons unchanged.
        ''' Otherwise each shown page among MortPref, Client, Employ, Insure, Financials and NewMort
        ''' sets its icon, and any incomplete page makes the result False; CurMort, Plans and Notes
        ''' are not checked. Example: Client complete and Financials incomplete give icons 1 and 0
        ''' and a False result.
        ''' </summary>
        Protected Overridable Function ValidateTabPages() As Boolean

            If Me.Loading Then Exit Function

            ValidateTabPages = True

            If Me.TabControl.TabPages.Contains(Me.MortPrefTabPage) Then
                If Me.MortPrefControl.isComplete Then
                    Me.MortPrefTabPage.ImageIndex = 1
                Else
                    Me.MortPrefTabPage.ImageIndex = 0
                    ValidateTabPages = False
                End If
            End If

            If Me.TabControl.TabPages.Contains(Me.ClientTabPage) Then
                If Me.ClientAdditionalControl.IsComplete Then
                    Me.ClientTabPage.ImageIndex = 1
                Else
                    Me.ClientTabPage.ImageIndex = 0
                    ValidateTabPages = False
                End If
            End If

            If Me.TabControl.TabPages.Contains(Me.EmployTabPage) Then
                If Me.EmploymentControl.IsComplete Then
                    Me.EmployTabPage.ImageIndex = 1
                Else
                    Me.EmployTabPage.ImageIndex = 0
                    ValidateTabPages = False
                End If
            End If


            If Me.TabControl.TabPages.Contains(Me.InsureTabPage) Then
                If Me.InsuranceNeedsControl.IsComplete Then
                    Me.InsureTabPage.ImageIndex = 1
                Else
                    Me.InsureTabPage.ImageIndex = 0
                    ValidateTabPages = False
                End If
            End If

            If Me.TabControl.TabPages.Contains(Me.FinancialsTabPage) Then
                If Me.FinancialsControl.IsComplete Then
                    Me.FinancialsTabPage.ImageIndex = 1
                Else
                    Me.FinancialsTabPage.ImageIndex = 0
                    ValidateTabPages = False
                End If
            End If

            'NewPropertyTabImage
            If Not Me.ValidateNewMortgagePage Then
                ValidateTabPages = False
            End If
            Return ValidateTabPages

        End Function

        Protected Sub SetFactFindComplete()
            ' only set facts complete if this is the first time
            If ClientData.FactFindComplete Is Nothing Then
                ClientData.FactFindComplete = Now()
            End If
        End Sub

        ''' <summary>
        ''' Example: checking Mortgage while Loan is checked unchecks Loan, whose handler calls
        ''' FactFindTypeChange and gets "Mortgage". This handler then calls it again, and the second
        ''' call raises no event because the type is unchanged.
        ''' </summary>
        Private Sub MortgageCheckBoxCheckedChangedHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.MortgageCheckBox.Checked Then
                Me.LoanCheckBox.Checked = False
            End If
            If Me.Loading = False Then Me.FactFindTypeChange()
        End Sub

        Private Sub LoanCheckBoxCheckedChangedHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.LoanCheckBox.Checked Then
                Me.MortgageCheckBox.Checked = False
            End If
            If Me.Loading = False Then Me.FactFindTypeChange()
        End Sub

        ''' <summary>
        ''' FactFindTypeChange runs first, then the global flag is set. In Pink the insurance
        ''' section reloads and its tab icon is refreshed even while Loading, since only the type
        ''' rebuild is guarded.
        ''' </summary>
        Private Sub GICheckBoxCheckedChangedHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'Deselect GIcheckbox text does not show as enabled. 
            If Me.Loading = False Then Me.FactFindTypeChange()
            crm.GlobalApp.Pink_chkIP = Me.GICheckbox.Checked

            If crmDBA.SystemInfo.UserSettings.eCDversion.Pink = crm.GlobalApp.User.UserSettings.GetCDversion Then
                Me.InsuranceNeedsControl.LoadData(Me.ClientData)
                If Me.InsuranceNeedsControl.IsComplete Then
                    Me.InsureTabPage.ImageIndex = 1
                Else
                    Me.InsureTabPage.ImageIndex = 0
                End If
            End If
        End Sub

        Private Sub GI2CheckBoxCheckedChangedHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.Loading = False Then Me.FactFindTypeChange()
            crm.GlobalApp.Pink_chkGI = Me.GI2Checkbox.Checked

            If crmDBA.SystemInfo.UserSettings.eCDversion.Pink = crm.GlobalApp.User.UserSettings.GetCDversion Then
                Me.InsuranceNeedsControl.LoadData(Me.ClientData)
                ' Stores the box state as "True" or "False", which LoadData reads back for Pink.
                Me.ClientData.SetSalesRelatedValue("GI_Checked", GI2Checkbox.Checked.ToString())
                If Me.InsuranceNeedsControl.IsComplete Then
                    Me.InsureTabPage.ImageIndex = 1
                Else
                    Me.InsureTabPage.ImageIndex = 0
                End If
            End If
        End Sub

        Private Sub FinancialsControlBudgetPlannerStartedHandler()
        End Sub

        Private Sub FinancialsControlCurrentMortCreatedHandler()
            ' When the financials section creates a current mortgage, the current mortgage
            ' section's list is repopulated.
            Me.CurrentMortgageControl.PopulateCurrentMortgageList()
        End Sub

        Private Sub FactFindControlValidating()
            ' Refreshes the tab icons only; it raises no completion events and does not save.
            Me.ValidateTabPages()
        End Sub

#End Region

#Region "Page helper functions"

        ''' <summary>
        ''' Advances like a Next button. It first tries to move within nested tab controls on the
        ''' current page, and only when they are at their last page does it select the next main
        ''' page, resetting that page's nested tabs to their first page. Example with pages A, B, C
        ''' and C selected without sub-tabs: intCounter reaches 2, which equals intLastPage, so A is
        ''' selected.
        ''' </summary>
        Protected Overridable Sub NextTabPage() Implements IFactFindController.NextTabPage

            Dim intCounter As Integer = 0
            Dim intLastPage As Integer = Me.TabControl.TabPages.Count - 1
            Dim blnFoundCurrent As Boolean = False
            Dim objFirstTab As TabPage = Nothing

            For Each objTab As TabPage In TabControl.TabPages

                If intCounter = 0 Then
                    objFirstTab = objTab
                End If

                If blnFoundCurrent Then
                    ' We need to reset any sub tab pages to the first tab page before switching to this new page
                    ResetSelectedSubTabPage(objTab)

                    Me.TabControl.SelectedTab = objTab
                    Return
                End If

                If objTab Is Me.TabControl.SelectedTab Then
                    ' True from NextSubTabPage means the move happened inside the page, so the
                    ' main selection stays and the loop ends without changing it.
                    If Not NextSubTabPage(objTab) Then
                        blnFoundCurrent = True

                        If intCounter = intLastPage Then
                            ' We need to reset any sub tab pages to the first tab page before switching to this new page
                            ResetSelectedSubTabPage(objFirstTab)

                            Me.TabControl.SelectedTab = objFirstTab
                            Return
                        End If
                    End If
                End If

                intCounter += 1

            Next

        End Sub

        ''' <summary>Selects the next subtab page (if there is one)</summary>
        ''' <param name="parentTab">The currently selected tab from the main tab control</param>
        ''' <returns>True if the current sub tab is not the last one</returns>
        Private Function NextSubTabPage(ByVal parentTab As TabPage) As Boolean

            ' A page without a nested TabControl counts as already at its end, so the caller moves
            ' on at its own level.
            Dim subTabControl As TabControl = GetSubTabControl(parentTab)

            If subTabControl Is Nothing Then
                Return False
            End If

            Dim intCounter As Integer = 0
            Dim intLastPage As Integer = subTabControl.TabPages.Count - 1
            Dim blnFoundCurrent As Boolean = False

            For Each objTab As TabPage In subTabControl.TabPages

                ' We need to reset any sub tab pages to the first tab page before switching to this new page

                If blnFoundCurrent Then
                    ResetSelectedSubTabPage(objTab)

                    subTabControl.SelectedTab = objTab
                    Return True
                End If

                If objTab Is subTabControl.SelectedTab Then
                    ' Recursion lets a sub page that has its own tab control advance inside itself
                    ' first; this level moves on only when that inner control is at its end.
                    If Not NextSubTabPage(objTab) Then
                        blnFoundCurrent = True

                        If intCounter = intLastPage Then
                            ' At the last sub page there is nowhere further to go, so False tells
                            ' the caller to advance at its own level.
                            Return False
                        End If
                    Else
                        Return True
                    End If
                End If

                intCounter += 1

            Next

            Return False

        End Function

        ''' <summary>
        ''' Resets depth first: nested tab controls go to their first page before this control
        ''' selects index 0, so moving to a page shows its very first sub page.
        ''' </summary>
        Private Sub ResetSelectedSubTabPage(ByVal parentTab As TabPage)
            Dim subTabControl As TabControl = GetSubTabControl(parentTab)
            If Not subTabControl Is Nothing Then
                For Each subTab As TabPage In subTabControl.TabPages
                    ResetSelectedSubTabPage(subTab)
                Next
                subTabControl.SelectTab(0)
            End If
        End Sub

        ''' <summary>
        ''' Returns the first control whose type is exactly TabControl, searching children depth
        ''' first in Controls order. A control of a type derived from TabControl is not matched and
        ''' is searched into instead. Returns Nothing when no match is found.
        ''' </summary>
        Private Function GetSubTabControl(ByVal parentControl As Control) As TabControl

            For Each objControl As Control In parentControl.Controls
                If objControl.GetType Is GetType(TabControl) Then
                    Return DirectCast(objControl, TabControl)
                Else
                    Dim objFound As TabControl = GetSubTabControl(objControl)
                    If objFound IsNot Nothing Then Return objFound
                End If

            Next
            Return Nothing

        End Function

#End Region


    End Class


End Namespace
