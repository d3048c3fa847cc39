Imports crm.FactFindNew
Imports crmDBA.DataAccess
Imports crm.TabControlManager

Imports System.Windows.Forms

''' <summary>
''' Controls the operation of the New Fact Find.
''' </summary>
Public Class FactFindController
    Implements IFactFindController, IDisposable

#Region "Events"

    Public Event OnAllCompleteChanged(ByVal blnAllComplete As Boolean) Implements IFactFindController.OnAllCompleteChanged
    Public Event OnNewMortgageCompleteChanged(ByVal blnNewMortgageComplete As Boolean) Implements IFactFindController.OnNewMortgageCompleteChanged
    Public Event OnFactFindTypeChanged(ByVal strFactFindType As String) Implements IFactFindController.OnFactFindTypeChanged

#End Region

#Region "Shared Members"

#End Region

#Region "Private Members"

    '
    ' Local flags
    '
    Private _blnDisposedValue As Boolean = False
    ''' <summary>
    ''' Set for the whole of LoadData. While True, the checkbox handlers skip FactFindTypeChange,
    ''' ValidateTabPages returns False without touching tab icons, and DoPageValidation does not
    ''' save. This keeps a half-loaded screen from being validated or written back.
    ''' </summary>
    Private _blnLoading As Boolean = False

    '
    ' Local Data
    '
    Private _strFactFindType As String
    Private _objFactFind As FactFind
    Private _objClientData As crmDBA.Client

    '
    ' Controls
    '
    Private _objClientAdditionalControl As ClientAdditional
    Private _objEmploymentControl As Employment
    Private WithEvents _objInsuranceNeedsControl As Insurance.InsuranceNeeds
    Private _objFinancialsControl As Financials
    Private _objCurrentMortgageControl As CurrentMortgage
    Private _objNewMortgageControl As NewMortgage
    Private _objProductListControl As crm.ProductList
    Private _objNotesControl As crm.Notes
    Private _objMortPrefControl As MortPrefs

    ''' <summary>
    ''' Holds the form's main TabControl
    ''' </summary>
    ''' <remarks>The field will hold a reference that will also be held by the Fact Find object</remarks>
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

    Private _objFieldBindingClients As List(Of IFieldBinding)

    Private _objTabManager As crm.TabControlManager

    ' Change monitoring variables
    Private mobjLastFactFindType = Nothing
    ''' <summary>
    ''' These are typed Object and start as Nothing so that the first Equals comparison always
    ''' differs. The first type change and the first completeness check therefore always raise their
    ''' events.
    ''' </summary>
    Private mobjLastAllComplete = Nothing
    Private mobjLastNewMortgageComplete = Nothing
#End Region

#Region "Properties"

    Protected Property DisposedValue() As Boolean
        Get
            Return _blnDisposedValue
        End Get
        Set(ByVal pblnValue As Boolean)
            _blnDisposedValue = pblnValue
        End Set
    End Property

    Protected Property Loading() As Boolean
        Get
            Return _blnLoading
        End Get
        Set(ByVal pblnValue As Boolean)
            _blnLoading = pblnValue
        End Set
    End Property

    ''' <summary>
    ''' The type of client's fact find
    ''' </summary>
    Protected Overridable Property FactFindType() As String Implements IFactFindController.FactFindType
        Get
            Return _strFactFindType
        End Get
        Set(ByVal strValue As String)
            _strFactFindType = strValue
        End Set
    End Property

    Protected Property FieldBindingClients() As List(Of IFieldBinding)
        Get
            Return _objFieldBindingClients
        End Get
        Set(ByVal objValue As List(Of IFieldBinding))
            _objFieldBindingClients = objValue
        End Set
    End Property

    ''' <summary>
    ''' The client data the fact find is built from.
    ''' </summary>
    Protected Overridable Property ClientData() As crmDBA.Client Implements IFactFindController.ClientData
        Get
            Return _objClientData
        End Get
        Set(ByVal objValue As crmDBA.Client)
            _objClientData = objValue
        End Set
    End Property

    ''' <summary>
    ''' The data the fact find is built from
    ''' </summary>
    Protected Overridable Property FactFind() As FactFind
        Get
            Return _objFactFind
        End Get
        Set(ByVal objValue As FactFind)
            _objFactFind = objValue

            ' Setup Client Additional Control
            ClientAdditionalControl = _objFactFind.ClientAdditonal1

            ' Set up Employment control
            EmploymentControl = _objFactFind.Employment

            ' Set up Insurance Needs Control
            InsuranceNeedsControl = _objFactFind.InsuranceNeeds

            ' Set up Financials Control
            FinancialsControl = _objFactFind.Financials1

            ' Set up the Current Mortgage Control
            CurrentMortgageControl = _objFactFind.CurrentMortgage1

            ' The order of these assignments sets the order of FieldBindingClients, and
            ' FieldChange notifies clients in that order. Employment and Notes are never added, so
            ' they never receive BindField.
            NewMortgageControl = _objFactFind.NewProperty1

            ' Notes
            NotesControl = _objFactFind.Notes1

            ProductListControl = _objFactFind.ProductList1

            ' Setup Mortgage Preferences Control
            MortPrefControl = _objFactFind.MortPrefs1

            '
            ' The controls are on the form - but we should maybe move their functionality to the 
            ' plugin so their functions to keep movent intact and things minimised when a new front
            ' end is plugged in
            '

            ''Pass tabs, checkboxes and comboboxes to manager
            ' Setup the Tab Control
            TabControl = _objFactFind.TabControl1

            ' Mortgage Preferences Tabpage
            MortPrefTabPage = _objFactFind.TabMortPref

            ' New Mortgage Tab
            NewMortTabPage = _objFactFind.TabNewMort

            ' Current Mortgage Tab
            CurMortTabPage = _objFactFind.TabCurMort

            ' Insurance Needs Tab
            InsureTabPage = _objFactFind.TabInsure

            ' Protection Plans Tab
            PlansTabPage = _objFactFind.TabPlans

            ' Client Details Tab
            ClientTabPage = _objFactFind.TabClient1

            ' Employment Tab
            EmployTabPage = _objFactFind.TabEmploy

            ' Notes Tab
            NotesTabPage = _objFactFind.TabNotes

            ' Financials Tab
            FinancialsTabPage = _objFactFind.TabFinancials

            ' Setup the "Create a Mortgage" checkbox
            MortgageCheckBox = _objFactFind.chkMortgage

            ' Seup the "Create a Secured Loan" check box
            LoanCheckBox = _objFactFind.chkLoan

            ' Setup the "Create a insurance" check box
            GICheckbox = _objFactFind.chkGI
        End Set
    End Property

    ''' <summary>
    ''' The client ADDITIONAL control
    ''' </summary>
    Protected Property ClientAdditionalControl() As ClientAdditional
        Get
            Return _objClientAdditionalControl
        End Get
        Set(ByVal objValue As ClientAdditional)
            _objClientAdditionalControl = objValue
            ' A control that does not implement IFieldBinding still has its FieldChange handled.
            ' It can broadcast changes but will not receive them.
            If TypeOf _objClientAdditionalControl Is crm.FactFindNew.IFieldBinding Then
                FieldBindingClients.Add(_objClientAdditionalControl)
            End If
            AddHandler _objClientAdditionalControl.FieldChange, AddressOf FieldChange

            AddHandler _objClientAdditionalControl.FactFindControlValidating, AddressOf FactFindControlValidating
        End Set
    End Property

    ''' <summary>
    ''' The employment control
    ''' </summary>
    Protected Property EmploymentControl() As Employment
        Get
            Return _objEmploymentControl
        End Get
        Set(ByVal objValue As Employment)
            _objEmploymentControl = objValue
        End Set
    End Property

    ''' <summary>
    ''' The insurance needs control
    ''' </summary>
    Protected Property InsuranceNeedsControl() As Insurance.InsuranceNeeds
        Get
            Return _objInsuranceNeedsControl
        End Get
        Set(ByVal objValue As Insurance.InsuranceNeeds)
            _objInsuranceNeedsControl = objValue
            ' The controller is handed to this control before its events are subscribed.
            _objInsuranceNeedsControl.FactFindController = Me
            If TypeOf _objInsuranceNeedsControl Is IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objInsuranceNeedsControl, IFieldBinding))
            End If

            AddHandler _objInsuranceNeedsControl.FieldChange, AddressOf FieldChange
            AddHandler _objInsuranceNeedsControl.FactFindControlValidating, AddressOf FactFindControlValidating
        End Set
    End Property

    ''' <summary>
    ''' The financials control
    ''' </summary>
    Protected Property FinancialsControl() As Financials
        Get
            Return _objFinancialsControl
        End Get
        Set(ByVal objValue As Financials)
            _objFinancialsControl = objValue
            AddHandler _objFinancialsControl.BudgetPlannerStarted, AddressOf FinancialsControlBudgetPlannerStartedHandler
            AddHandler _objFinancialsControl.CurrentMortCreated, AddressOf FinancialsControlCurrentMortCreatedHandler
            AddHandler _objFinancialsControl.FactFindControlValidating, AddressOf FactFindControlValidating
            If TypeOf _objFinancialsControl Is crm.FactFindNew.IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objFinancialsControl, crm.FactFindNew.IFieldBinding))
            End If
            AddHandler _objFinancialsControl.FieldChange, AddressOf FieldChange
        End Set
    End Property

    ''' <summary>
    ''' The current mortgage control
    ''' </summary>
    Protected Property CurrentMortgageControl() As CurrentMortgage
        Get
            Return _objCurrentMortgageControl
        End Get
        Set(ByVal objValue As CurrentMortgage)
            _objCurrentMortgageControl = objValue
            If TypeOf _objCurrentMortgageControl Is crm.FactFindNew.IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objCurrentMortgageControl, IFieldBinding))
            End If
            AddHandler _objCurrentMortgageControl.FieldChange, AddressOf FieldChange
        End Set
    End Property

    ''' <summary>
    ''' The New Mortgage (Property) control
    ''' </summary>
    Protected Property NewMortgageControl() As NewMortgage
        Get
            Return _objNewMortgageControl
        End Get
        Set(ByVal objValue As NewMortgage)
            _objNewMortgageControl = objValue
            If TypeOf _objNewMortgageControl Is crm.FactFindNew.IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objNewMortgageControl, IFieldBinding))
            End If
            AddHandler _objNewMortgageControl.FieldChange, AddressOf FieldChange
        End Set
    End Property

    Protected Property NotesControl() As crm.Notes
        Get
            Return _objNotesControl
        End Get
        Set(ByVal objValue As crm.Notes)
            _objNotesControl = objValue
        End Set
    End Property

    Protected Property ProductListControl() As crm.ProductList
        Get
            Return _objProductListControl
        End Get
        Set(ByVal objValue As crm.ProductList)
            _objProductListControl = objValue
            If TypeOf _objProductListControl Is crm.FactFindNew.IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objProductListControl, IFieldBinding))
            End If

            AddHandler _objProductListControl.FieldChange, AddressOf FieldChange
        End Set
    End Property

    ''' <summary>
    ''' The mortgage preferences control
    ''' </summary>
    Protected Property MortPrefControl() As MortPrefs
        Get
            Return _objMortPrefControl
        End Get
        Set(ByVal objValue As MortPrefs)
            _objMortPrefControl = objValue
            Me.FieldBindingClients.Add(_objMortPrefControl)
            AddHandler _objMortPrefControl.FactFindControlValidating, AddressOf FactFindControlValidating
        End Set
    End Property

    ''' <summary>
    ''' The main fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property TabControl() As TabControl
        Get
            Return _objTabControl
        End Get
        Set(ByVal objValue As TabControl)
            _objTabControl = objValue
            ' Every tab switch runs DoPageValidation. Outside loading, that saves all the fact
            ' find data.
            AddHandler _objTabControl.SelectedIndexChanged, AddressOf TabControlSelectedIndexChangedHandler
        End Set
    End Property

    ''' <summary>
    ''' The mortgage preferences page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property MortPrefTabPage() As TabPage
        Get
            Return _objMortPrefTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objMortPrefTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The new mortgage page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property NewMortTabPage() As TabPage
        Get
            Return _objNewMortTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objNewMortTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The current mortgage page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property CurMortTabPage() As TabPage
        Get
            Return _objCurMortTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objCurMortTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The insurance needs page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property InsureTabPage() As TabPage
        Get
            Return _objInsureTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objInsureTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The plans page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property PlansTabPage() As TabPage
        Get
            Return _objPlansTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objPlansTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The client's page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property ClientTabPage() As TabPage
        Get
            Return _objClientTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objClientTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The employment page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property EmployTabPage() As TabPage
        Get
            Return _objEmployTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objEmployTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The notes page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property NotesTabPage() As TabPage
        Get
            Return _objNotesTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objNotesTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The financial information page of the fact find tab control
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property FinancialsTabPage() As TabPage
        Get
            Return _objFinancialsTabPage
        End Get
        Set(ByVal objValue As TabPage)
            _objFinancialsTabPage = objValue
        End Set
    End Property

    ''' <summary>
    ''' The "Mortgage" check box
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property MortgageCheckBox() As CheckBox
        Get
            Return _objMortgageCheckBox
        End Get
        Set(ByVal objValue As CheckBox)
            _objMortgageCheckBox = objValue
            AddHandler _objMortgageCheckBox.CheckedChanged, AddressOf MortgageCheckBoxCheckedChangedHandler
        End Set
    End Property

    ''' <summary>
    ''' The "Secured Loan" check box
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property LoanCheckBox() As CheckBox
        Get
            Return _objLoanCheckBox
        End Get
        Set(ByVal objValue As CheckBox)
            _objLoanCheckBox = objValue
            AddHandler _objLoanCheckBox.CheckedChanged, AddressOf LoanCheckBoxCheckedChangedHandler
        End Set
    End Property

    ''' <summary>
    ''' The insurance check box
    ''' </summary>
    ''' <remarks>The control itself is on the passed Fact Find Form and is retrieved by this property</remarks>
    Protected Property GICheckbox() As CheckBox
        Get
            Return _objGICheckbox
        End Get
        Set(ByVal objValue As CheckBox)
            _objGICheckbox = objValue
            AddHandler _objGICheckbox.CheckedChanged, AddressOf GICheckBoxCheckedChangedHandler
        End Set
    End Property

    ''' <summary>
    ''' Determines if the FactFindType is one of the mortgage types
    ''' </summary>
    ''' <remarks>Read Only</remarks>
    Protected Overridable ReadOnly Property FactFindTypeIsMortgage() As Boolean Implements IFactFindController.FactFindTypeIsMortgage
        Get
            'See forms validate link library
            Return crm.FormValidate.IsMortgage(FactFindType)
        End Get
    End Property

    ''' <summary>
    ''' Whether the pages show their quote buttons. This fact find always shows them.
    ''' </summary>
    Protected Property ShowIntegrationButtons() As Boolean Implements IFactFindController.ShowIntegrationButtons
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

#End Region

#Region "New and Dispose"

    Friend Sub New(ByVal pobjFactFind As FactFind)
        ' This must come before FactFind is set. The FactFind setter assigns the child controls,
        ' and their setters add to this list.
        Me.FieldBindingClients = New List(Of IFieldBinding)
        Me.FactFind = pobjFactFind
        _objTabManager = New crm.TabControlManager(pobjFactFind.TabControl1)
    End Sub

    ''' <summary>
    ''' Only the disposing path releases handlers. The child controls keep a reference to this
    ''' controller through each subscription until it is removed. The flag is set on every call, so
    ''' a second call does nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Check and see if we've been disposed once already
        If Not Me.DisposedValue AndAlso disposing Then
            ' Release our event-handlers
            RemoveHandler _objFinancialsControl.BudgetPlannerStarted, AddressOf FinancialsControlBudgetPlannerStartedHandler
            RemoveHandler _objFinancialsControl.CurrentMortCreated, AddressOf FinancialsControlCurrentMortCreatedHandler
            RemoveHandler _objFinancialsControl.FieldChange, AddressOf FieldChange
            RemoveHandler _objFinancialsControl.FactFindControlValidating, AddressOf FactFindControlValidating

            RemoveHandler _objCurrentMortgageControl.FieldChange, AddressOf FieldChange
            RemoveHandler _objTabControl.SelectedIndexChanged, AddressOf TabControlSelectedIndexChangedHandler

            RemoveHandler _objMortgageCheckBox.CheckedChanged, AddressOf MortgageCheckBoxCheckedChangedHandler
            If _objLoanCheckBox Is Nothing Then
            Else
                RemoveHandler _objLoanCheckBox.CheckedChanged, AddressOf LoanCheckBoxCheckedChangedHandler
            End If
            RemoveHandler _objGICheckbox.CheckedChanged, AddressOf GICheckBoxCheckedChangedHandler

            RemoveHandler _objClientAdditionalControl.FieldChange, AddressOf FieldChange
            RemoveHandler _objClientAdditionalControl.FactFindControlValidating, AddressOf FactFindControlValidating
            RemoveHandler _objInsuranceNeedsControl.FieldChange, AddressOf FieldChange
            RemoveHandler _objInsuranceNeedsControl.FactFindControlValidating, AddressOf FactFindControlValidating
            RemoveHandler _objNewMortgageControl.FieldChange, AddressOf FieldChange
            RemoveHandler _objProductListControl.FieldChange, AddressOf FieldChange
            RemoveHandler _objNewMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating

            RemoveHandler _objEmploymentControl.FactFindControlValidating, AddressOf FactFindControlValidating
            RemoveHandler _objCurrentMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
            RemoveHandler _objMortPrefControl.FactFindControlValidating, AddressOf FactFindControlValidating
        End If
        Me.DisposedValue = True
    End Sub

    ''' <summary>
    ''' Forwards the interface's Dispose to the same logic as IDisposable.Dispose.
    ''' </summary>
    Private Sub IFactFindController_Dispose(ByVal disposing As Boolean) Implements IFactFindController.Dispose
        Me.Dispose(disposing)
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#Region "Private Methods"

#Region "Controller Specific Methods and Subroutines"

    ''' <summary>
    ''' Set the client data object to match the current sales info description
    ''' </summary>
    Protected Sub SetCurrentSaleDescription()
        Dim strLoanPurpose As String

        With ClientData
            ' The description is only generated while it is blank or still starts with "New Sale",
            ' so text the user has replaced is never overwritten here.
            If .CurrentSalesInfoRow.Description.StartsWith("New Sale") OrElse _
               .CurrentSalesInfoRow.Description.Trim().Length = 0 Then

                ' Select Case True takes the first case that is True. When the loan purpose field
                ' is available, the insurance description is not used even if the insurance tab is
                ' present.
                Select Case True
                    Case LoanPurposeFieldIsAvailable()  'New Mortgage tab has been loaded  [Matching "Loan Purpose with the property address]
                        strLoanPurpose = String.Empty
                        If Not .MortgageFactFindRow Is Nothing AndAlso _
                           Not .MortgageFactFindRow.IsLoan_PurposeNull Then strLoanPurpose = .MortgageFactFindRow.Loan_Purpose.Trim
                        Dim strAddressLine1 As String = String.Empty
                        If Not .PropertyFactFindRow Is Nothing AndAlso _
                           Not .PropertyFactFindRow.IsAddress_Line1Null Then strAddressLine1 = .PropertyFactFindRow.Address_Line1.Trim
                        ' Both parts must be non-empty after trimming. For example, " Purchase "
                        ' and "1 Main Road" give "Purchase, 1 Main Road". If either is empty, the
                        ' description is left as it was.
                        If strLoanPurpose.Length > 0 And strAddressLine1.Length > 0 Then
                            .CurrentSalesInfoRow.Description = String.Format("{0}, {1}", strLoanPurpose, strAddressLine1)
                        End If

                    Case TabControlContainsPageName("TabInsure")
                        Dim strInsuranceTypes As String = InsuranceNeedsControl.SelectedInsurancesDescription
                        If strInsuranceTypes.Length > 0 Then
                            .CurrentSalesInfoRow.Description = strInsuranceTypes
                        End If
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Matches on the page's Name, not on the TabPage reference held by this controller.
    ''' </summary>
    Private Function TabControlContainsPageName(ByVal PageName As String) As Boolean
        For Each objPage As TabPage In Me.TabControl.TabPages
            If objPage.Name = PageName Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The Enabled state of the loan type combo is used as the test. Overridable so a derived
    ''' controller can use another test.
    ''' </summary>
    Protected Overridable Function LoanPurposeFieldIsAvailable() As Boolean
        Return NewMortgageControl.cboLoanType.Enabled
    End Function

    ''' <summary>
    ''' Respond to a Field Change in a bound control by telling all the other bound controls.
    ''' </summary>
    ''' <param name="sender">The control that sent the value change notification</param>
    ''' <param name="pintApplicant">The applicant associated with this field</param>
    ''' <param name="pobjFieldBinding">The enumeration representation of field</param>
    ''' <param name="pobjValue">The new value of the field. (Note: For some conversion methods - calculated fields - the value may also give the name of a control rather than a straight value)</param>
    Protected Sub FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type)
        ' The sender is compared by reference, so the control that raised the change is not told
        ' about its own value. Every other registered client gets BindField.
        Dim objClientCols As IFieldBinding
        For Each objClientCols In Me.FieldBindingClients
            ' Is this the control that called us?
            If Not sender Is objClientCols Then
                objClientCols.BindField(sender, pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the FactFindType from the check boxes and shows the tabs that belong to it
    ''' </summary>
    Protected Overridable Sub FactFindTypeChange()
        'Set up local vars
        Dim strFactFindType As String = ""
        ' Worked values: Mortgage + GI gives type "MortgageGI" and description "Mortgage + General
        ' Insurance". GI alone gives "GI" and "General Insurance". Nothing ticked gives "" and the
        ' tab control is hidden.
        Dim strFactFindTypeDescription As String = ""

        If Me.MortgageCheckBox.Checked Then
            strFactFindType = "Mortgage"
        End If
        ' If both boxes were ticked, Secured Loan would win. The checkbox handlers untick the
        ' other box, so normally only one is set.
        If Me.LoanCheckBox.Checked Then
            strFactFindType = "Secured Loan"
        End If

        ' handling for fact find type and check selection
        strFactFindTypeDescription = strFactFindType

        If Me.GICheckbox.Checked Then
            strFactFindType = strFactFindType & "GI"
            If strFactFindTypeDescription.Length > 0 Then
                strFactFindTypeDescription = strFactFindTypeDescription & " + "
            End If
            strFactFindTypeDescription = strFactFindTypeDescription & "General Insurance"
        End If

        ' The new FactFindType now needs to be loaded back into the client data
        Me.FactFindType = strFactFindType
        ' Requires ClientData to have been set by LoadData.
        _objClientData.FactFindType = strFactFindType
        _objClientData.FactFindTypeDescription = strFactFindTypeDescription

        ' The new type now needs to be passed to the controls so the relevant tabs can be created
        If strFactFindType <> "" Then
            ClientAdditionalControl.FactFindType = strFactFindType
            EmploymentControl.FactFindType = strFactFindType
            FinancialsControl.FactFindType = strFactFindType
            NewMortgageControl.FactFindType = strFactFindType
            TabControl.Visible = True

            ' Notes is taken out first and added again at the end. TabPages.Add appends, so this
            ' keeps Notes as the last tab after the other pages are re-added.
            TabControl.TabPages.Remove(NotesTabPage)

            If crm.FormValidate.IsMortgage(strFactFindType) Or crm.FormValidate.IsSecuredLoan(strFactFindType) Then
                If TabControl.TabPages.IndexOf(CurMortTabPage) = -1 Then
                    ' Put the Current Mortgage Tab back in
                    TabControl.TabPages.Add(CurMortTabPage)
                End If
            ElseIf TabControl.TabPages.IndexOf(CurMortTabPage) <> -1 Then
                ' Remove the Current Mortgage Tab
                TabControl.TabPages.Remove(CurMortTabPage)
            End If

            'New Mortgage Tab
            If TabControl.TabPages.IndexOf(NewMortTabPage) = -1 Then
                'Add the New Mortgage Tab
                TabControl.TabPages.Add(NewMortTabPage)
            End If

            ' Re-adding the preferences page reloads it from ClientData. Removing it saves it
            ' first, so switching type back and forth does not lose entries.
            If crm.FormValidate.IsMortgage(strFactFindType) Then
                If TabControl.TabPages.IndexOf(MortPrefTabPage) = -1 Then
                    ' Add the Mortgage Preferences Tab back in
                    TabControl.TabPages.Add(MortPrefTabPage)
                    ' Load up the control with the current data
                    MortPrefControl.LoadData(ClientData)
                End If
                NewMortTabPage.Text = "New Mortgage"
            Else
                If TabControl.TabPages.IndexOf(MortPrefTabPage) <> -1 Then
                    ' Remove the Mortgage Preferences Tab if in the collection
                    TabControl.TabPages.Remove(MortPrefTabPage)
                    ' Save whatever is currently onscreen as we'll lose it
                    MortPrefControl.SaveData()
                End If
                ' "Loan Details" applies when IsSecuredLoan is True. Otherwise the following check
                ' replaces it with "Property".
                NewMortTabPage.Text = "Loan Details"

                If Not crm.FormValidate.IsSecuredLoan(strFactFindType) Then
                    NewMortTabPage.Text = "Property"
                End If
            End If

            If crm.FormValidate.IsProtection(strFactFindType) Then
                If TabControl.TabPages.IndexOf(InsureTabPage) = -1 Then
                    ' Put the Insurance tabpages back in
                    TabControl.TabPages.Add(InsureTabPage)
                    ' The plans page is only added outside client mode, and only when the
                    ' insurance page was absent.
                    If ClientData.ClientMode = False Then
                        TabControl.TabPages.Add(PlansTabPage)
                    End If
                End If
            Else
                If TabControl.TabPages.IndexOf(InsureTabPage) <> -1 Then
                    ' Remove the Insurance tabpages if in the collection
                    TabControl.TabPages.Remove(InsureTabPage)
                    TabControl.TabPages.Remove(PlansTabPage)
                End If
            End If : TabControl.TabPages.Add(NotesTabPage)
        Else
            TabControl.Visible = False
        End If
        If TabControl.Visible Then
            Me.ValidateTabPages()
        End If
        ' DoPageValidation and the event run only when the type actually changes. This absorbs the
        ' repeat call that one checkbox click can cause.
        If Not strFactFindType.Equals(mobjLastFactFindType) Then
            mobjLastFactFindType = strFactFindType
            RaiseEvent_OnFactFindTypeChanged(strFactFindType)
            DoPageValidation()
        End If
    End Sub

    Protected Sub RaiseEvent_OnFactFindTypeChanged(ByVal strFactFindType As String)
        RaiseEvent OnFactFindTypeChanged(strFactFindType)
    End Sub

#End Region

#Region "BaseClass Virtual Methods and Event Handlers"

    ''' <summary>
    ''' Respond to the Event rased by a control in this Fact Find (Normally by the tab control itself).
    ''' - Raises events if the Control[s] have changed state. 
    ''' - Requests the all complete state from each of the controls mainly to pass data on to the next layer.
    ''' </summary>
    Protected Sub TabControlSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The TabControl layout has changed
        If Me.TabControl.TabPages.Count > 0 Then
            ' Adding or removing pages can change the selected index, so this can also run in the
            ' middle of LoadData or FactFindTypeChange. The Loading flag is what stops a save
            ' during loading.
            DoPageValidation()
        End If
    End Sub

    Protected Sub DoPageValidation()
        ' The event is raised only on a change from the last reported value, not on every
        ' validation.
        Dim blnNewMortgageComplete As Boolean = ValidateNewMortgagePage()
        If Not blnNewMortgageComplete.Equals(mobjLastNewMortgageComplete) Then
            mobjLastNewMortgageComplete = blnNewMortgageComplete
            RaiseEvent OnNewMortgageCompleteChanged(blnNewMortgageComplete)
        End If

        Dim blnAllComplete As Boolean = ValidateTabPages()
        If blnAllComplete Then
            ' The completion stamp needs at least one page present, so an empty tab control never
            ' counts as a finished fact find.
            If Me.TabControl.TabPages.Count > 0 Then
                SetFactFindComplete()
            End If
        End If
        If Not blnAllComplete.Equals(mobjLastAllComplete) Then
            mobjLastAllComplete = blnAllComplete
            RaiseEvent OnAllCompleteChanged(blnAllComplete)
        End If
        If Not Loading Then
            ' Outside loading, every validation pass ends in a full save.
            SaveData()
        End If
    End Sub

    Protected Overridable Function ValidateNewMortgagePage() As Boolean
        ' Returns True when the page is not in the tab control, so an absent page never blocks
        ' completion.
        ValidateNewMortgagePage = True

        ' Check the page exists as it may have been removed/re-added
        If Me.TabControl.TabPages.Contains(NewMortTabPage) Then
            If Me.NewMortgageControl.IsComplete Then
                ' ImageIndex 1 marks a complete page and 0 an incomplete one. The same convention
                ' is used for every page below.
                NewMortTabPage.ImageIndex = 1
            Else
                NewMortTabPage.ImageIndex = 0
                ValidateNewMortgagePage = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Check tab pages are complete
    ''' </summary>
    ''' <remarks>Validation</remarks>
    Protected Overridable Function ValidateTabPages() As Boolean
        If Loading Then
            Return False
        End If

        Dim blnAllComplete As Boolean = True

        ' Only pages currently in the tab control count toward all-complete. Pages removed for the
        ' current type are ignored.
        If Me.TabControl.TabPages.Contains(MortPrefTabPage) Then
            If MortPrefControl.isComplete Then
                MortPrefTabPage.ImageIndex = 1
            Else
                MortPrefTabPage.ImageIndex = 0
                blnAllComplete = False
            End If
        End If

        If Me.TabControl.TabPages.Contains(ClientTabPage) Then
            If Me.ClientAdditionalControl.IsComplete Then
                ClientTabPage.ImageIndex = 1
            Else
                ClientTabPage.ImageIndex = 0
                blnAllComplete = False
            End If
        End If

        If Me.TabControl.TabPages.Contains(EmployTabPage) Then
            If Me.EmploymentControl.IsComplete Then
                EmployTabPage.ImageIndex = 1
            Else
                EmployTabPage.ImageIndex = 0
                blnAllComplete = False
            End If
        End If

        If Me.TabControl.TabPages.Contains(InsureTabPage) Then
            If Me.InsuranceNeedsControl.IsComplete Then
                InsureTabPage.ImageIndex = 1
            Else
                InsureTabPage.ImageIndex = 0
                blnAllComplete = False
            End If
        End If


        If Me.TabControl.TabPages.Contains(FinancialsTabPage) Then
            If Me.FinancialsControl.IsComplete Then
                FinancialsTabPage.ImageIndex = 1
            Else
                FinancialsTabPage.ImageIndex = 0
                blnAllComplete = False
            End If
        End If

        'New Mortgage Page
        If Not ValidateNewMortgagePage() Then blnAllComplete = False


        Return blnAllComplete
    End Function

    Protected Sub SetFactFindComplete()
        ' Only the first completion is stamped, using local time. Later passes, even after the
        ' fact find becomes incomplete again, leave it unchanged.
        If Not _objClientData.FactFindComplete.HasValue Then
            _objClientData.FactFindComplete = Now()
        End If
    End Sub

#End Region

#Region "Control Specific Event Handlers"

#Region "From Menus"

#Region "Top Of Fact Find checkboxes"

    Private Sub MortgageCheckBoxCheckedChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The user has changed the response to the question "Do you want to create a Mortgage?"
        'Add/remove tabs
        If MortgageCheckBox.Checked Then
            ' Mortgage and Secured Loan are mutually exclusive. Unticking the loan box raises its
            ' own handler, which also calls FactFindTypeChange, so one click can run it twice.
            LoanCheckBox.Checked = False
        End If
        If Not Me.Loading Then
            FactFindTypeChange()
        End If
    End Sub

    Private Sub LoanCheckBoxCheckedChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The user has changed the response to the question "Do you want to create a Secured Loan?"
        'Add/remove tabs
        If LoanCheckBox.Checked Then
            MortgageCheckBox.Checked = False
        End If

        If Not Me.Loading Then
            FactFindTypeChange()
        End If
    End Sub

    Private Sub GICheckBoxCheckedChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The user has changed the response to the question "Do you want to create a General Insurance?"

        'Add/remove tabs
        If Not Me.Loading Then
            FactFindTypeChange()
        End If

        ' Mirrored on every change, including during loading when FactFindTypeChange is skipped.
        crm.GlobalApp.Pink_chkIP = GICheckbox.Checked
    End Sub

#End Region

#Region "Current Mortgages - New Mortgage delivered from toolbar/other menu selections in a SubController"

    Private Sub FinancialsControlBudgetPlannerStartedHandler()
        ' The event handler for when the Budget Planner starts up. A kind of early warning that the child "Mortgage SubController"
        ' will be doing something with the tabs shortly.
    End Sub

    ''' <summary>
    ''' Keeps the current mortgage list in step with mortgages created from the budget planner.
    ''' </summary>
    Private Sub FinancialsControlCurrentMortCreatedHandler()
        ' The Budget Planner has created a new current mortgage, so refresh the current mortgage list
        CurrentMortgageControl.PopulateCurrentMortgageList()
    End Sub

#End Region

#Region "Control validation - to move to service layer at some point"

    ''' <summary>
    ''' Repaints the tab icons only. The result is discarded, so no completion events are raised and
    ''' nothing is saved from here.
    ''' </summary>
    Private Sub FactFindControlValidating()
        ValidateTabPages()
    End Sub

#End Region

#End Region

#End Region

#End Region

#Region "Public Methods"

#Region "Load and Save"

    ''' <summary>
    ''' Loads the client data into the fact find controls and sets up the tabs for the fact find type
    ''' </summary>
    Public Overridable Sub LoadData(ByVal pobjClientData As crmDBA.Client) Implements IFactFindController.LoadData
        Loading = True
        ClientData = pobjClientData
        ' Publishes the loaded client to FormValidate's shared field.
        crm.FormValidate.g_ffClientData = ClientData

        ClientAdditionalControl.LoadData(_objClientData)
        EmploymentControl.LoadData(_objClientData)
        InsuranceNeedsControl.LoadData(_objClientData)
        FinancialsControl.LoadData(_objClientData)
        CurrentMortgageControl.LoadData(_objClientData)
        NewMortgageControl.LoadData(_objClientData)

        NotesControl.SalesInfoUID = _objClientData.CurrentSalesInfoUID
        ' Notes are read-only when either the client or the current sale is read-only.
        NotesControl.[ReadOnly] = _objClientData.ClientReadOnly Or _objClientData.IsCurrentSaleReadOnly()
        NotesControl.LoadNotes(_objClientData, "")

        ' Start with the optional tabs removed
        TabControl.TabPages.Remove(MortPrefTabPage)
        ' The pages are removed rather than hidden, so FactFindTypeChange finds them absent and
        ' re-adds only those the stored type needs. It also reloads the preferences page.
        TabControl.TabPages.Remove(NewMortTabPage)
        TabControl.TabPages.Remove(CurMortTabPage)
        TabControl.TabPages.Remove(InsureTabPage)
        TabControl.TabPages.Remove(PlansTabPage)

        ' The stored type is read from the first Client2 row, and the checkboxes below are set
        ' from it.
        FactFindType = ClientData.DB.Client2(0).FactFindType
        _objClientData.FactFindType = FactFindType

        Dim blnIsMortgage As Boolean = crm.FormValidate.IsMortgage(FactFindType)
        Dim blnIsSecuredLoan As Boolean = crm.FormValidate.IsSecuredLoan(FactFindType)
        Dim blnIsProtection As Boolean = crm.FormValidate.IsProtection(FactFindType)

        MortgageCheckBox.Checked = blnIsMortgage
        LoanCheckBox.Checked = blnIsSecuredLoan
        If ClientData.ClientMode Then
            MortgageCheckBox.Enabled = False
            LoanCheckBox.Enabled = False
            GICheckbox.Enabled = False
            ' In client mode, a client with no stored type defaults to a mortgage fact find.
            If FactFindType = "" Then
                MortgageCheckBox.Checked = True
            End If
        End If
        GICheckbox.Checked = blnIsProtection
        ' Set here as well because CheckedChanged only fires when the value changes. An unchanged
        ' GI box would not reach its handler.
        crm.GlobalApp.Pink_chkIP = GICheckbox.Checked

        TabControl.SelectedTab = ClientTabPage
        ProductListControl.LoadData(_objClientData)

        ' GI visibility and enabled state are written after HideControls, so the values set by
        ' this method are the last ones it writes. The box is enabled only if insurance is not
        ' hidden and the client is neither read-only, in client mode, nor on a read-only sale.
        crm.GlobalApp.User.HideControls(CType(_objFactFind, Control))
        GICheckbox.Visible = Not (crm.GlobalApp.User.GetValue("HideInsuranceFactFind", "") = "True")
        GICheckbox.Enabled = Not (crm.GlobalApp.User.GetValue("HideInsuranceFactFind", "") = "True") And Not _objClientData.ClientReadOnly And Not _objClientData.ClientMode And Not _objClientData.IsCurrentSaleReadOnly()

        RemoveHandler _objEmploymentControl.FactFindControlValidating, AddressOf FactFindControlValidating
        AddHandler _objEmploymentControl.FactFindControlValidating, AddressOf FactFindControlValidating
        RemoveHandler _objCurrentMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
        AddHandler _objCurrentMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
        RemoveHandler MortPrefControl.FactFindControlValidating, AddressOf FactFindControlValidating
        AddHandler MortPrefControl.FactFindControlValidating, AddressOf FactFindControlValidating
        RemoveHandler _objNewMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating
        AddHandler _objNewMortgageControl.FactFindControlValidating, AddressOf FactFindControlValidating

        ' Both run with Loading still True, so they build the tabs and raise the initial events
        ' without saving and without marking pages complete.
        FactFindTypeChange()
        DoPageValidation()
        Loading = False
        ' Runs once loading is cleared so the tab icons show the real completion state of the
        ' loaded data.
        ValidateTabPages()
    End Sub

    ''' <summary>
    ''' Saves the data held by each of the fact find controls
    ''' </summary>
    Public Overridable Sub SaveData() Implements IFactFindController.SaveData
        ' The preferences control is saved even when its page is not shown.
        MortPrefControl.SaveData()
        ClientAdditionalControl.SaveData()
        EmploymentControl.SaveData()
        FinancialsControl.SaveData()
        CurrentMortgageControl.SaveMortgage()
        NewMortgageControl.SaveData()
        InsuranceNeedsControl.SaveData()
        NotesControl.SaveNotesSettings()
        updateString(ClientData.DB.Client2(0), "FactFindType", FactFindType)
        ' Runs last, so it reads the client rows after every control's SaveData has run.
        SetCurrentSaleDescription()
    End Sub

#End Region

#Region "Implements-IFactFind"

    ''' <summary>
    ''' Moves forward through the top-level tabs. Nested sub-tabs inside the selected page are
    ''' stepped through first. The next top-level page is only selected once the nested tabs are on
    ''' their last page, and it opens with its nested tabs reset to the first page.
    ''' </summary>
    Protected Overridable Sub NextTabPage() Implements IFactFindController.NextTabPage
        Dim intIndex As Integer = 0
        Dim intLastIndex As Integer = Me.TabControl.TabPages.Count - 1
        Dim blnSetTab As Boolean = False
        Dim objFirst As TabPage = Nothing

        For Each objTab As TabPage In Me.TabControl.TabPages
            If intIndex = 0 Then
                objFirst = objTab
            End If
            If blnSetTab Then
                Me.ResetSelectedSubTabPage(objTab)
                Me.TabControl.SelectedTab = objTab
                Exit For
            ElseIf objTab Is Me.TabControl.SelectedTab Then
                If Not Me.NextSubTabPage(objTab) Then
                    blnSetTab = True
                    ' The last top-level page wraps round to the first.
                    If intIndex = intLastIndex Then
                        ' Had reached last tab so go back to first
                        Me.ResetSelectedSubTabPage(objFirst)
                        Me.TabControl.SelectedTab = objFirst
                        Exit For
                    End If
                End If
            End If
            intIndex += 1
        Next
    End Sub

    ''' <summary>
    ''' Returns True when it moved to another nested page, and False when the nested tabs were
    ''' already on their last page or there are none. The caller then moves on to the next top-level
    ''' page.
    ''' </summary>
    Private Function NextSubTabPage(ByVal parentTab As TabPage) As Boolean
        Dim subTabControl As TabControl = GetSubTabControl(parentTab)
        If subTabControl Is Nothing Then Return False
        Dim intIndex As Integer = 0
        Dim intLastIndex As Integer = subTabControl.TabPages.Count - 1
        Dim blnSetTab As Boolean = False
        For Each objTab As TabPage In subTabControl.TabPages
            If blnSetTab Then
                Me.ResetSelectedSubTabPage(objTab)
                subTabControl.SelectedTab = objTab
                Return True
            ElseIf objTab Is subTabControl.SelectedTab Then
                If Not Me.NextSubTabPage(objTab) Then
                    blnSetTab = True
                    If intIndex = intLastIndex Then
                        ' Had reached last tab so go back to first
                        Return False
                    End If
                Else
                    Return True
                End If
            End If
            intIndex += 1
        Next
        Return False
    End Function

    ''' <summary>
    ''' Resets nested tab controls to their first page, working inside-out. Each nested tab control
    ''' is expected to have at least one page.
    ''' </summary>
    Private Sub ResetSelectedSubTabPage(ByVal parentTab As TabPage)
        Dim subTabControl As TabControl = GetSubTabControl(parentTab)
        If subTabControl IsNot Nothing Then
            For Each tab As TabPage In subTabControl.TabPages
                Me.ResetSelectedSubTabPage(tab)
            Next
            subTabControl.SelectTab(0)
        End If
    End Sub

    Private Function GetSubTabControl(ByVal parentControl As Control) As TabControl
        For Each childControl As Control In parentControl.Controls
            ' This is an exact type match, so a control derived from TabControl is not treated as
            ' a sub-tab control.
            If childControl.[GetType]() Is GetType(TabControl) Then
                Return CType(childControl, TabControl)
            End If

            Dim subTabControl As TabControl = GetSubTabControl(childControl)
            If subTabControl IsNot Nothing Then Return subTabControl
        Next
        Return Nothing
    End Function

#End Region

#End Region

End Class
