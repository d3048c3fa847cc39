' Drives the Lanvalor fact-find screen by deriving a case type from the initial client position
' and property status on the cached Client2 row, then using that type to pick tab pages and to
' configure each user control. Setting FactFind takes the tab pages and controls from the form and
' wires field bindings and FieldChange handlers. Setting ClientData caches the rows the type logic
' reads. LoadData needs both to have happened: it builds the tabs, attaches validating handlers,
' and loads every control with the derived type. Validating events rerun ValidateTabPages to mark
' each tab, and SaveData writes everything back and decides completeness.
Imports crm.FactFindNew.Insurance

Namespace FactFindNew.Lanvalor
''' <summary>
''' Lanvalor fact-find controller. It chooses the tabs and the case type from the client's initial
''' position and property status stored on the Client2 row.
''' </summary>
Public Class FactFindController
    Inherits crm.FactFindNew.FactFindController
#Region "Client-side copies of data classes"
    ''' <summary>
    ''' Cached by the ClientData setter from the first row of the Client and Client2 tables; the
    ''' Client2 row is the only source the case-type logic reads.
    ''' </summary>
    Private _objClient1DataRow As crmDBA.ClientDataSet.ClientRow
    Private _objClient2DataRow As crmDBA.ClientDataSet.Client2Row
#End Region

#Region "Fact Find UserControls"

    '**************************************************************************************
    'Lanvalor user-controls
    '**************************************************************************************
    Private _objClientAdditionalLanvalorControl As ClientAdditional
    ''' <summary>
    ''' Taken from the form by the FactFind setter; LoadData and Dispose attach and detach handlers
    ''' on these without null checks, so FactFind must be set first.
    ''' </summary>
    Private _objFinancialsLanvalorControl As Financials
    Private _objEmploymentLanvalorControl As Employment
    Private _objCurrentMortgageLanvalorControl As CurrentMortgage
    Private _objNewMortgageLanvalorControl As NewMortgage

    ''' <summary>
    ''' Tab pages taken from the form by the FactFind setter; InitializeTabPages adds a subset to
    ''' the TabControl and ValidateTabPages sets their image index.
    ''' </summary>
    Private _objClientLanvalorTabPage As Windows.Forms.TabPage
    Private _objFinancialsLanvalorTabPage As Windows.Forms.TabPage
    Private _objEmploymentLanvalorTabPage As Windows.Forms.TabPage
    Private _objCurrentMortgageLanvalorTabPage As Windows.Forms.TabPage
    Private _objNewMortgageLanvalorTabPage As Windows.Forms.TabPage
    Private _objAffordabilityTabPage As Windows.Forms.TabPage

    ''' <summary>
    ''' Controller of the form's embedded affordability control, assigned in the FactFind setter.
    ''' </summary>
    Private _objAffordabilityController As FactFindNew.AffordabilityController
    ''' <summary>
    ''' Stays Nothing until LoadData casts the insurance control's controller to this type, which is
    ''' why Dispose and ValidateTabPages test it for Nothing.
    ''' </summary>
    Private _objInsuranceNeedsController As Insurance.Lanvalor.InsuranceNeedsController

    Public Property InsuranceNeedsController() As Insurance.Lanvalor.InsuranceNeedsController
        Get
            Return _objInsuranceNeedsController
        End Get
        Set(ByVal pobjValue As Insurance.Lanvalor.InsuranceNeedsController)
            _objInsuranceNeedsController = pobjValue
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Returns the name of the derived case type, which SaveData writes to the FactFindType column
    ''' of the Client2 row; the setter discards its value, so the type changes only through the
    ''' Client2 fields.
    ''' </summary>
    Protected Overrides Property FactFindType() As String
        Get
            Return Me.LanvalorFactFindType.ToString()
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Friend Sub New(ByVal pobjFactFind As crm.FactFindNew.FactFind)
        MyBase.New(pobjFactFind)
    End Sub
    'Lanvalor
    '*********************************************************************************
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The DisposedValue guard stops handlers being removed twice; only the insurance
        ' controller is checked for Nothing, because only it is assigned as late as LoadData.
        If Not Me.DisposedValue Then
            If disposing Then
                'Remove event handlers
                RemoveHandler Me._objClientAdditionalLanvalorControl.FieldChange, AddressOf FieldChange
                RemoveHandler Me._objClientAdditionalLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
                RemoveHandler Me._objFinancialsLanvalorControl.FieldChange, AddressOf FieldChange
                RemoveHandler Me._objFinancialsLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
                RemoveHandler Me._objAffordabilityController.FieldChange, AddressOf FieldChange
                RemoveHandler Me._objAffordabilityController.FactFindControlValidating, AddressOf FactFindControlValidating
                RemoveHandler Me._objEmploymentLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
                RemoveHandler Me._objNewMortgageLanvalorControl.FieldChange, AddressOf FieldChange
                RemoveHandler Me._objNewMortgageLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
                RemoveHandler Me._objCurrentMortgageLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
                If Me._objInsuranceNeedsController IsNot Nothing Then RemoveHandler Me._objInsuranceNeedsController.FactFindControlValidating, AddressOf FactFindControlValidating
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub

    'Lanvalor
    '*********************************************************************************
    Protected Overrides Property ClientData() As crmDBA.Client
        Get
            ' Reading returns the base value unchanged; assigning also caches row 0 of the Client
            ' and Client2 tables, so both tables need at least one row or the row indexer throws,
            ' and all later type decisions use these cached rows.
            Return MyBase.ClientData
        End Get
        Set(ByVal pobjValue As crmDBA.Client)
            'Call the base property to set the value
            MyBase.ClientData = pobjValue

            'Set the client row
            Me.Client1DataRow = CType(MyBase.ClientData.DB.Client.Rows(0), crmDBA.ClientDataSet.ClientRow)
            'Set the client2 row
            Me.Client2DataRow = CType(MyBase.ClientData.DB.Client2.Rows(0), crmDBA.ClientDataSet.Client2Row)
        End Set
    End Property

    'Lanvalor
    '*********************************************************************************
    Protected Property Client1DataRow() As crmDBA.ClientDataSet.ClientRow
        Get
            Return Me._objClient1DataRow
        End Get
        Set(ByVal pobjValue As crmDBA.ClientDataSet.ClientRow)
            Me._objClient1DataRow = pobjValue
        End Set
    End Property
    ''' <summary>
    ''' Nothing until ClientData is assigned; InitialPropertyStatus and InitialClientPosition then
    ''' fall back to an empty string.
    ''' </summary>
    Protected Property Client2DataRow() As crmDBA.ClientDataSet.Client2Row
        Get
            Return Me._objClient2DataRow
        End Get
        Set(ByVal pobjValue As crmDBA.ClientDataSet.Client2Row)
            Me._objClient2DataRow = pobjValue
        End Set
    End Property

    ''' <summary>
    ''' Lanvalor see Initial Property Status.
    ''' </summary>
    Private ReadOnly Property InitialPropertyStatus() As String
        Get
            ' An empty string is returned when the Client2 row is missing or the column is null,
            ' so callers can call ToLower without a null check. Empty matches no case in
            ' LanvalorFactFindType.
            Dim strInitialPropertyStatus As String = String.Empty

            If Me.Client2DataRow IsNot Nothing Then
                If Not Me.Client2DataRow.IsInitialPropertyStatusNull Then
                    strInitialPropertyStatus = Me.Client2DataRow.InitialPropertyStatus
                End If
            End If

            Return strInitialPropertyStatus
        End Get
    End Property

    ''' <summary>
    ''' Lanvalor see Initial Client Position.
    ''' </summary>
    Private ReadOnly Property InitialClientPosition() As String
        Get
            ' Same fallback as InitialPropertyStatus: empty when the row is missing or the column
            ' is null.
            Dim strInitialClientPosition As String = String.Empty

            If Me.Client2DataRow IsNot Nothing Then
                If Not Me.Client2DataRow.IsInitialClientPositionNull Then
                    strInitialClientPosition = Me.Client2DataRow.InitialClientPosition
                End If
            End If

            Return strInitialClientPosition
        End Get
    End Property

    ''' <summary>
    ''' Derives the case type anew on each read and, as a side effect, rewrites
    ''' ClientData.FactFindTypeDescription, keeping the position's original casing; for example
    ''' position Homemover with status Found gives MortgageFound and the description Mortgage
    ''' (found) Homemover. Both remortgage positions give MortgageFound whatever the status.
    ''' </summary>
    Public ReadOnly Property LanvalorFactFindType() As FactFindType
        Get
            ' ToLower makes the match case-insensitive; a position not listed, including an empty
            ' one, matches no case, so the getter returns the enum's zero value and the
            ' description is left unchanged.
            Select Case Me.InitialClientPosition.ToLower()
                Case "first time buyer", "homemover", "btl - purchase"
                    ' A purchase position whose status is neither looking nor found sets neither
                    ' the type nor the description, which also leaves the enum's zero value.
                    If Me.InitialPropertyStatus.ToLower = "looking" Then
                        LanvalorFactFindType = Lanvalor.FactFindType.MortgageLooking
                        ClientData.FactFindTypeDescription = "Mortgage (looking) " & Me.InitialClientPosition
                    ElseIf Me.InitialPropertyStatus.ToLower = "found" Then
                        LanvalorFactFindType = Lanvalor.FactFindType.MortgageFound
                        ClientData.FactFindTypeDescription = "Mortgage (found) " & Me.InitialClientPosition
                    End If
                Case "remortgage"
                    LanvalorFactFindType = Lanvalor.FactFindType.MortgageFound
                    ClientData.FactFindTypeDescription = "Remortgage"
                Case "btl - remortgage"
                    LanvalorFactFindType = Lanvalor.FactFindType.MortgageFound
                    ClientData.FactFindTypeDescription = "Remortgage BTL"
                Case "protection only"
                    LanvalorFactFindType = Lanvalor.FactFindType.ProtectionOnly
                    'Set the description to appear in Fact find drop down and on screen.
                    ClientData.FactFindTypeDescription = Me.InitialClientPosition
            End Select

        End Get
    End Property

    'Lanvalor
    '*****************************************************************************************
    Protected Overrides Property FactFind() As crm.FactFindNew.FactFind
        Get
            Return MyBase.FactFind
        End Get
        Set(ByVal pobjValue As crm.FactFindNew.FactFind)
            ' The base FactFind is set first so the tab pages and controls below can be read from
            ' it; the control setters also register field bindings and FieldChange handlers.
            MyBase.FactFind = pobjValue
            Me.ClientLanvalorTabPage = MyBase.FactFind.TabClientLanvalor
            Me.FinancialsLanvalorTabPage = MyBase.FactFind.TabFinancialsLanvalor
            Me.EmploymentLanvalorTabPage = MyBase.FactFind.TabEmployLanvalor
            Me.CurrentMortgageLanvalorTabPage = MyBase.FactFind.TabCurMortLanvalor
            Me.NewMortgageLanvalorTabPage = MyBase.FactFind.TabNewMortgLanvalor

            Me.ClientAdditionalLanvalorControl = MyBase.FactFind.ClientAdditionalLanvalor
            Me.FinancialsLanvalorControl = MyBase.FactFind.FinancialsLanvalor
            Me.EmploymentLanvalorControl = MyBase.FactFind.EmploymentLanvalor
            Me.CurrentMortgageLanvalorControl = MyBase.FactFind.CurrentMortgageLanvalor
            Me.NewMortgageLanvalorControl = MyBase.FactFind.NewMortgageLanvalor
            Me.AffordabilityTabPage = MyBase.FactFind.TabAffordabilityLanvalor
            ' The affordability controller is reached through the embedded control rather than a
            ' form field; its setter registers it in the same way as the Lanvalor controls.
            Me.AffordabilityController = MyBase.FactFind.AffordabilityControl1.Controller
        End Set
    End Property

    'Lanvalor
    '****************************************************************************************
    Protected Property ClientLanvalorTabPage() As Windows.Forms.TabPage
        Get
            Return Me._objClientLanvalorTabPage
        End Get
        Set(ByVal pobjValue As Windows.Forms.TabPage)
            Me._objClientLanvalorTabPage = pobjValue
        End Set
    End Property

    'Lanvalor
    '****************************************************************************************
    Protected Property FinancialsLanvalorTabPage() As Windows.Forms.TabPage
        Get
            Return Me._objFinancialsLanvalorTabPage
        End Get
        Set(ByVal pobjValue As Windows.Forms.TabPage)
            Me._objFinancialsLanvalorTabPage = pobjValue
        End Set
    End Property

    'Lanvalor
    '****************************************************************************************
    Protected Property EmploymentLanvalorTabPage() As Windows.Forms.TabPage
        Get
            Return Me._objEmploymentLanvalorTabPage
        End Get
        Set(ByVal pobjValue As Windows.Forms.TabPage)
            Me._objEmploymentLanvalorTabPage = pobjValue
        End Set
    End Property

    'Lanvalor
    '****************************************************************************************
    Protected Property CurrentMortgageLanvalorTabPage() As Windows.Forms.TabPage
        Get
            Return Me._objCurrentMortgageLanvalorTabPage
        End Get
        Set(ByVal pobjValue As Windows.Forms.TabPage)
            Me._objCurrentMortgageLanvalorTabPage = pobjValue
        End Set
    End Property
    'Lanvalor
    '************************************************************************************
    Protected Property NewMortgageLanvalorTabPage() As Windows.Forms.TabPage
        Get
            Return Me._objNewMortgageLanvalorTabPage
        End Get
        Set(ByVal pobjValue As Windows.Forms.TabPage)
            Me._objNewMortgageLanvalorTabPage = pobjValue
        End Set
    End Property

    'Lanvalor
    '**********************************************************************************
    Protected Property ClientAdditionalLanvalorControl() As ClientAdditional
        Get
            Return Me._objClientAdditionalLanvalorControl
        End Get
        Set(ByVal pobjValue As ClientAdditional)
            ' Each assignment adds the control to FieldBindingClients when it implements
            ' IFieldBinding and attaches FieldChange; the financials, new mortgage and
            ' affordability setters follow the same pattern.
            Me._objClientAdditionalLanvalorControl = pobjValue
            If TypeOf Me._objClientAdditionalLanvalorControl Is IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objClientAdditionalLanvalorControl, IFieldBinding))
            End If
            AddHandler Me._objClientAdditionalLanvalorControl.FieldChange, AddressOf FieldChange
        End Set
    End Property

    'Lanvalor
    '************************************************************************************
    Protected Property FinancialsLanvalorControl() As Financials
        Get
            Return Me._objFinancialsLanvalorControl
        End Get
        Set(ByVal pobjValue As Financials)
            Me._objFinancialsLanvalorControl = pobjValue
            If TypeOf Me._objFinancialsLanvalorControl Is IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objFinancialsLanvalorControl, IFieldBinding))
            End If
            AddHandler Me._objFinancialsLanvalorControl.FieldChange, AddressOf FieldChange
        End Set
    End Property
    'Lanvalor
    '*******************************************************************************************
    Protected Property EmploymentLanvalorControl() As Employment
        Get
            Return Me._objEmploymentLanvalorControl
        End Get
        Set(ByVal pobjValue As Employment)
            ' Unlike the other controls, employment and current mortgage get no field binding or
            ' FieldChange handler here; only their validating events are wired, in LoadData.
            Me._objEmploymentLanvalorControl = pobjValue

        End Set
    End Property

    'Lanvalor
    '********************************************************************************************
    Protected Property CurrentMortgageLanvalorControl() As CurrentMortgage
        Get
            Return Me._objCurrentMortgageLanvalorControl
        End Get
        Set(ByVal pobjValue As CurrentMortgage)
            Me._objCurrentMortgageLanvalorControl = pobjValue
        End Set
    End Property
    ''' <summary>
    ''' Lanvalor - Affordability
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Property AffordabilityTabPage() As Windows.Forms.TabPage
        Get
            Return Me._objAffordabilityTabPage
        End Get
        Set(ByVal value As Windows.Forms.TabPage)
            Me._objAffordabilityTabPage = value
        End Set
    End Property

    Protected Property AffordabilityController() As crm.FactFindNew.AffordabilityController
        Get
            Return Me._objAffordabilityController
        End Get
        Set(ByVal value As crm.FactFindNew.AffordabilityController)
            Me._objAffordabilityController = value
            ' Tests the incoming value rather than the field, which holds the same object after
            ' the assignment above.
            If TypeOf value Is IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objAffordabilityController, IFieldBinding))
            End If
            AddHandler Me._objAffordabilityController.FieldChange, AddressOf FieldChange
        End Set
    End Property
    'Lanvalor
    '***************************************************************************************
    Protected Property NewMortgageLanvalorControl() As NewMortgage
        Get
            Return Me._objNewMortgageLanvalorControl
        End Get
        Set(ByVal pobjValue As NewMortgage)
            Me._objNewMortgageLanvalorControl = pobjValue

            If TypeOf Me._objNewMortgageLanvalorControl Is IFieldBinding Then
                Me.FieldBindingClients.Add(CType(_objNewMortgageLanvalorControl, IFieldBinding))
            End If
            AddHandler Me._objNewMortgageLanvalorControl.FieldChange, AddressOf FieldChange
        End Set
    End Property

    ''' <summary>
    ''' True only for MortgageLooking and MortgageFound, so both remortgage positions count as
    ''' mortgage cases while protection-only and unmatched positions do not; this read also rewrites
    ''' the type description.
    ''' </summary>
    Protected Overrides ReadOnly Property FactFindTypeIsMortgage() As Boolean
        Get
            Select Case LanvalorFactFindType
                Case Lanvalor.FactFindType.MortgageLooking, Lanvalor.FactFindType.MortgageFound
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    Public Overrides Sub LoadData(ByVal pobjClientData As crmDBA.Client)
        ' While Loading is set, ValidateTabPages returns at once, so events raised as the controls
        ' fill do not mark tabs; it is cleared just before DoPageValidation so the tabs get one
        ' full pass at the end.
        Me.Loading = True

        'Set the client data
        Me.ClientData = pobjClientData

        ' Stores the client data in a shared field of crm.FormValidate, so code there reads the
        ' case loaded here.
        crm.FormValidate.g_ffClientData = Me.ClientData

        'Setup the tab pages for the correct fact find type
        Me.InitializeTabPages()

        'Add handler
        AddHandler Me._objClientAdditionalLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
        ' Validating handlers are attached here, after the tabs are built, rather than in the
        ' setters; Dispose removes the same set, and each further call of LoadData attaches them
        ' again.
        AddHandler Me._objFinancialsLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
        AddHandler Me._objAffordabilityController.FactFindControlValidating, AddressOf FactFindControlValidating
        AddHandler Me._objEmploymentLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
        AddHandler Me._objNewMortgageLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating
        AddHandler Me._objCurrentMortgageLanvalorControl.FactFindControlValidating, AddressOf FactFindControlValidating


        ' LanvalorFactFindType is recomputed for every control from the cached Client2 row, and
        ' each read rewrites the description, so all controls receive the same type while the row
        ' is unchanged.
        Me.ClientAdditionalLanvalorControl.LoadData(pobjClientData, Me.LanvalorFactFindType)
        Me.FinancialsLanvalorControl.LoadData(pobjClientData, Me.LanvalorFactFindType)
        Me.EmploymentLanvalorControl.LoadData(pobjClientData, Me.LanvalorFactFindType)
        ' The mortgage preferences control takes the type through a property set before its
        ' LoadData rather than as an argument.
        Me.MortPrefControl.LanvalorFactFindType = LanvalorFactFindType
        Me.MortPrefControl.LoadData(pobjClientData)
        Me.CurrentMortgageLanvalorControl.LoadData(pobjClientData, Me.LanvalorFactFindType)
        Me.AffordabilityController.LoadData(pobjClientData)
        Me.NewMortgageLanvalorControl.LoadData(pobjClientData, Me.LanvalorFactFindType)

        ' CType throws InvalidCastException unless the insurance control's controller is the
        ' Lanvalor InsuranceNeedsController. ValidateTabPages skips the Protection tab until this
        ' assignment is made.
        Me.InsuranceNeedsController = CType(Me.InsuranceNeedsControl.Controller, Insurance.Lanvalor.InsuranceNeedsController)
        ' The type is set on the controller before the insurance control loads, and its validating
        ' handler is attached only after loading.
        Me._objInsuranceNeedsController.LanvalorFactFindType = Me.LanvalorFactFindType

        Me.InsuranceNeedsControl.LoadData(pobjClientData)
        AddHandler Me._objInsuranceNeedsController.FactFindControlValidating, AddressOf FactFindControlValidating

        ' Notes are tied to the client's current sale and follow the client's read-only flag.
        Me.NotesControl.SalesInfoUID = Me.ClientData.CurrentSalesInfoUID
        Me.NotesControl.ReadOnly = Me.ClientData.ClientReadOnly

        Me.NotesControl.LoadNotes(pobjClientData, "")

        ' The three product checkboxes are both hidden and disabled for this fact find.
        mortgageCheckBox.Visible = False
        loanCheckBox.Visible = False
        giCheckbox.Visible = False
        mortgageCheckBox.Enabled = False
        loanCheckBox.Enabled = False
        giCheckbox.Enabled = False

        'Handle any custom additions to the product checklist and recommend product layout.
        Me.ProductListControl.LoadData(pobjClientData)
        ' The product list receives the type after its LoadData, the reverse of the order used for
        ' the insurance controller.
        Me.ProductListControl.LanvalorFactFindType = Me.LanvalorFactFindType

        'Hide title bar
        crm.GlobalApp.User.HideControls(CType(Me.FactFind, Windows.Forms.Control))

        AffordabilityController.LoadData(pobjClientData)

        ' Raises the type-changed event with the enum's integer value converted to text, not the
        ' name that FactFindType returns.
        Me.RaiseEvent_OnFactFindTypeChanged(CStr(CInt(Me.LanvalorFactFindType)))

        Me.Loading = False

        ' Runs after Loading is cleared, since ValidateTabPages returns False immediately while it
        ' is set.
        Me.DoPageValidation()
    End Sub

    Public Overrides Sub SaveData()
        'Save the All Data to the Client Object
        Me.ClientAdditionalLanvalorControl.SaveData()
        ' Each control writes its fields back into the client data; the current mortgage control
        ' is saved through SaveMortgage rather than SaveData.
        Me.EmploymentLanvalorControl.SaveData()
        Me.FinancialsLanvalorControl.SaveData()
        Me.CurrentMortgageLanvalorControl.SaveMortgage()
        Me.NewMortgageLanvalorControl.SaveData()
        Me.MortPrefControl.SaveData()

        Me.InsuranceNeedsControl.SaveData()

        Me.AffordabilityController.SaveData()

        Me.NotesControl.SaveNotesSettings()

        ' Persists the enum name from FactFindType into the first Client2 row.
        crmDBA.DataAccess.updateString(ClientData.DB.Client2(0), "FactFindType", Me.FactFindType)

        ' Uses And, so both review boxes are always read; the review date is stamped only when the
        ' client tab and the affordability control are both marked reviewed.
        If (Me.ClientAdditionalLanvalorControl.chkReview.Checked And Me.AffordabilityController.AffordabilityControl.chkReview.Checked) Then
            ClientData.FactFindReviewed = Now
        End If

        ' Completeness starts from the client and employment controls; protection-only cases skip
        ' financials, affordability and mortgage preferences, the same tabs InitializeTabPages
        ' leaves out for them.
        Dim blnComplete As Boolean = (Me.ClientAdditionalLanvalorControl.IsComplete AndAlso Me.EmploymentLanvalorControl.IsComplete)
        If Me.LanvalorFactFindType <> Lanvalor.FactFindType.ProtectionOnly Then
            blnComplete = (blnComplete AndAlso Me.FinancialsLanvalorControl.IsComplete AndAlso Me.AffordabilityController.AffordabilityControl.IsComplete AndAlso Me.MortPrefControl.isComplete)
        End If
        ' The current mortgage counts only when its tab has an image index above -1, and
        ' ValidateTabPages sets -1 when the mortgage combo is neither visible nor enabled. For
        ' example, a protection-only case with complete client, employment, new mortgage and
        ' insurance controls and the current mortgage tab at -1 comes out complete.
        If Me.CurrentMortgageLanvalorTabPage.ImageIndex > -1 Then
            blnComplete = (blnComplete AndAlso Me.CurrentMortgageLanvalorControl.IsComplete)
        End If
        blnComplete = (blnComplete AndAlso Me.NewMortgageLanvalorControl.IsComplete AndAlso Me.InsuranceNeedsControl.IsComplete)
        ' An incomplete result clears FactFindComplete, a complete one goes through
        ' SetFactFindComplete, and the sale description is refreshed either way.
        Select Case blnComplete
            Case False
                ClientData.FactFindComplete = Nothing
            Case True
                SetFactFindComplete()
        End Select
        SetCurrentSaleDescription()
    End Sub

    'Responsible for enabling/disabling the loan purpose field
    Protected Overrides Function LoanPurposeFieldIsAvailable() As Boolean
        ' The loan purpose field follows the enabled state of the new mortgage control's loan type
        ' combo.
        Return NewMortgageLanvalorControl.cboLoanType.Enabled
    End Function

    Private Sub InitializeTabPages()

        ' Tabs are rebuilt from scratch in a fixed order, with ToLower making each position test
        ' case-insensitive. Protection only gives Client, Employment, Current mortgage, New
        ' mortgage, Protection and, outside client mode, Plans; a first time buyer gives Client,
        ' Employment, Financials, New mortgage, mortgage preferences, Protection, Plans outside
        ' client mode, then Affordability.
        If Me.TabControl IsNot Nothing Then
            'Remove the tabpages
            Me.TabControl.TabPages.Clear()


            Me.TabControl.TabPages.Add(Me.ClientLanvalorTabPage)
            Me.TabControl.TabPages.Add(Me.EmploymentLanvalorTabPage)
            If Me.InitialClientPosition.ToLower <> "protection only" Then
                Me.TabControl.TabPages.Add(Me.FinancialsLanvalorTabPage)
            End If

            ' Only first time buyers lose the current mortgage tab; every other position,
            ' including an empty one, keeps it.
            If Me.InitialClientPosition.ToLower <> "first time buyer" Then
                Me.TabControl.TabPages.Add(Me.CurrentMortgageLanvalorTabPage)
            End If
            Me.TabControl.TabPages.Add(Me.NewMortgageLanvalorTabPage)

            If Me.InitialClientPosition.ToLower <> "protection only" Then
                Me.TabControl.TabPages.Add(Me.MortPrefTabPage)
            End If

            ' The insurance tab is relabelled Protection and is added for every position.
            InsureTabPage.Text = "Protection"
            Me.TabControl.TabPages.Add(Me.InsureTabPage)

            If Not ClientData.ClientMode Then
                Me.TabControl.TabPages.Add(Me.PlansTabPage)
            End If
            If Me.InitialClientPosition.ToLower <> "protection only" Then
                Me.TabControl.TabPages.Add(Me.AffordabilityTabPage)
            End If
            ' The client tab is selected after the rebuild, so the screen opens on it.
            Me.TabControl.SelectedTab = Me.ClientLanvalorTabPage
        End If
    End Sub

    ''' <summary>
    ''' Sets the new mortgage tab's image index to 1 when its control is complete and 0 otherwise,
    ''' returning False only when the tab is shown and incomplete; an absent tab counts as valid.
    ''' </summary>
    Protected Overrides Function ValidateNewMortgagePage() As Boolean
        Dim blnValid As Boolean = True
        If Me.TabControl.TabPages.Contains(Me.NewMortgageLanvalorTabPage) Then
            If Me.NewMortgageLanvalorControl.IsComplete Then
                Me.NewMortgageLanvalorTabPage.ImageIndex = 1
            Else
                Me.NewMortgageLanvalorTabPage.ImageIndex = 0
                blnValid = False
            End If
        End If
        Return blnValid
    End Function

    Protected Overrides Function ValidateTabPages() As Boolean
        'Overwrite the tabpage valdiation for Lanvalor
        If Loading Then Return Nothing
        ' Starts from the base result and can only lower it; each tab is judged only while it is
        ' in the TabControl, so tabs left out by InitializeTabPages never fail. Image index 1
        ' marks a complete tab and 0 an incomplete one.
        Dim blnValid As Boolean = MyBase.ValidateTabPages
        If Me.TabControl.TabPages.Contains(Me.ClientLanvalorTabPage) Then
            If Me.ClientAdditionalLanvalorControl.IsComplete Then
                Me.ClientLanvalorTabPage.ImageIndex = 1
            Else
                Me.ClientLanvalorTabPage.ImageIndex = 0
                blnValid = False
            End If
        End If
        If Me.TabControl.TabPages.Contains(Me.FinancialsLanvalorTabPage) Then
            If Me.FinancialsLanvalorControl.IsComplete Then
                Me.FinancialsLanvalorTabPage.ImageIndex = 1
            Else
                Me.FinancialsLanvalorTabPage.ImageIndex = 0
                blnValid = False
            End If
        End If
        If Me.TabControl.TabPages.Contains(Me.EmploymentLanvalorTabPage) Then
            If Me.EmploymentLanvalorControl.IsComplete Then
                Me.EmploymentLanvalorTabPage.ImageIndex = 1
            Else
                Me.EmploymentLanvalorTabPage.ImageIndex = 0
                blnValid = False
            End If
        End If
        If Me.TabControl.TabPages.Contains(Me.CurrentMortgageLanvalorTabPage) Then
            ' A current mortgage combo that is neither visible nor enabled gives the tab image
            ' index -1 and leaves the result untouched; SaveData reads that -1 to leave the
            ' control out of completeness.
            If Not Me.CurrentMortgageLanvalorControl.cboCurrentMortgage.Visible And Not Me.CurrentMortgageLanvalorControl.cboCurrentMortgage.Enabled Then
                Me.CurrentMortgageLanvalorTabPage.ImageIndex = -1
            Else
                If Me.CurrentMortgageLanvalorControl.IsComplete Then
                    Me.CurrentMortgageLanvalorTabPage.ImageIndex = 1
                Else
                    Me.CurrentMortgageLanvalorTabPage.ImageIndex = 0
                    blnValid = False
                End If
            End If
        End If
        If Me.TabControl.TabPages.Contains(Me.AffordabilityTabPage) Then
            With Me.AffordabilityController.AffordabilityControl
                ' Same rule for affordability: a control neither visible nor enabled gets -1 and
                ' is not checked for completeness.
                If Not (.Visible Or .Enabled) Then
                    Me.AffordabilityTabPage.ImageIndex = -1
                Else

                    If .IsComplete Then
                        Me.AffordabilityTabPage.ImageIndex = 1
                    Else
                        Me.AffordabilityTabPage.ImageIndex = 0
                        blnValid = False
                    End If
                End If
            End With
        End If
        If Not ValidateNewMortgagePage() Then blnValid = False
        ' Protection completeness here comes from the insurance controller, whereas SaveData asks
        ' the insurance control itself.
        If Not IsNothing(Me.InsuranceNeedsController) Then
            If Me.TabControl.TabPages.Contains(Me.InsureTabPage) Then
                If Me.InsuranceNeedsController.IsComplete Then
                    Me.InsureTabPage.ImageIndex = 1
                Else
                    Me.InsureTabPage.ImageIndex = 0
                    blnValid = False
                End If
            End If
        End If
        Return blnValid

    End Function

    ''' <summary>
    ''' Shared handler for the validating event of every Lanvalor control, the affordability
    ''' controller and the insurance controller, so a change in any one refreshes all tab markers;
    ''' the Boolean result is discarded.
    ''' </summary>
    Private Sub FactFindControlValidating()
        ValidateTabPages()
    End Sub
End Class
End Namespace
