' Binds an insurance-needs form and a client record together and turns their control values into
' quote requests. Assigning ClientData caches the first Client and Client2 rows. Assigning the
' form through the InsuranceNeeds interface property copies each child control into a property
' whose setter attaches that control's event handlers. Both must be set before InitilizeScreen,
' which uses the tabs, joint panel and MandatoryExtender they supply. Health and smoker edits on
' the life or critical illness cover leave through FieldChange, and BindField copies incoming
' values into the sibling controls while the Binding flag is up.
Imports crm
Imports crm.FactFindNew
Imports crmDBA
Imports crmLinks
Imports GalnoRix.Intergration
Imports GalnoRix.TheKey.FactFind.Standard.Insurance

Namespace Insurance

  Partial Public Class InsuranceNeedsController
    Implements IDisposable, IInsuranceNeedsController, IFieldBinding
#Region "Disposing"

    ''' <summary>
    ''' Backing field for DisposedValue; a new controller starts with False.
    ''' </summary>
    Private _blnDisposedValue As Boolean

    ''    This code added by a class template to implement the Dispose() method
    ''    against this class and any descendants.

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
      ' Runs the Boolean Dispose overload with True, the path for an explicit call rather than
      ' finalization; SuppressFinalize then tells the garbage collector not to run a finalizer for
      ' this instance afterwards.
      Dispose(True)
      GC.SuppressFinalize(Me)
    End Sub

    ''Added to generate Dispose() version which checks disposed state to avoid
    ''multiple disposals
    Protected Property DisposedValue As Boolean
      Get
        Return _blnDisposedValue
      End Get
      Set(ByVal value As Boolean)
        _blnDisposedValue = value
      End Set
    End Property

#End Region 'IDisposable Support
#Region "Client Data"
    Private _objClientData As crmDBA.Client
    ''' <summary>
    ''' Exposed through the interface so callers hand the client record in; each assignment also
    ''' re-reads the first Client and Client2 rows into the cached row properties.
    ''' </summary>
    Protected Property ClientData() As crmDBA.Client Implements IInsuranceNeedsController.ClientData
      Get
        Return _objClientData
      End Get
      Set(ByVal value As crmDBA.Client)
        _objClientData = value
        ' Rows(0) needs the Client and Client2 tables to hold at least one row each; with an empty
        ' table the indexer throws after the record has already been stored in _objClientData.
        Client1DataRow = CType(_objClientData.DB.Client.Rows(0), ClientDataSet.ClientRow)
        Client2DataRow = CType(_objClientData.DB.Client2.Rows(0), ClientDataSet.Client2Row)
      End Set
    End Property

    ''' <summary>
    ''' Cached first Client row; GetSalary reads the Client table directly instead of this cache.
    ''' </summary>
    Private _objClient1DataRow As ClientDataSet.ClientRow
    Protected Property Client1DataRow() As ClientDataSet.ClientRow
      Get
        Return _objClient1DataRow
      End Get
      Set(ByVal value As ClientDataSet.ClientRow)
        _objClient1DataRow = value
      End Set
    End Property


    Private _objClient2DataRow As ClientDataSet.Client2Row
    Protected Property Client2DataRow() As ClientDataSet.Client2Row
      Get
        Return _objClient2DataRow
      End Get
      Set(ByVal value As ClientDataSet.Client2Row)
        _objClient2DataRow = value
      End Set
    End Property
#End Region 'Client Data
#Region "Controls"

    Private _objInsuranceNeeds As InsuranceNeeds
    ''' <summary>
    ''' Private, so the form can only be assigned through IInsuranceNeedsController. The setter
    ''' hands each sub-control to a property whose setter attaches handlers with AddHandler and
    ''' never removes any, so assigning the same form twice makes each of those events call its
    ''' handler twice.
    ''' </summary>
    Private Property IInsuranceNeedsController_InsuranceNeeds As InsuranceNeeds _
                                                                 Implements IInsuranceNeedsController.InsuranceNeeds
      Get
        Return _objInsuranceNeeds
      End Get
      Set(ByVal value As InsuranceNeeds)
        _objInsuranceNeeds = value
        LifeCoverControl = _objInsuranceNeeds.LifeProtectionTerm
        CICCoverControl = _objInsuranceNeeds.CriticalIllnessControl
        ASU1Control = _objInsuranceNeeds.Asu1
        IPControl = _objInsuranceNeeds.IPControl
        BuildingsContentsControl = _objInsuranceNeeds.BuildingsContents_1
        InsuranceTabControl = _objInsuranceNeeds.tabControlIns
        NeedsTabPage = _objInsuranceNeeds.TabNeeds
        ASUTabPage = _objInsuranceNeeds.TabASU
        IPTabPage = _objInsuranceNeeds.TabIP
        BCTabPage = _objInsuranceNeeds.TabBC
        LifeTabPage = _objInsuranceNeeds.TabLife
        CICTabPage = _objInsuranceNeeds.TabCIC
        JointPanel = _objInsuranceNeeds.PanelJoint
        Life1OptionYesNoControl = _objInsuranceNeeds.optLife1
        Life2OptionYesNoControl = _objInsuranceNeeds.optLife2
        CI1OptionYesNoControl = _objInsuranceNeeds.optCI1
        CI2OptionYesNoControl = _objInsuranceNeeds.optCI2
        ASU1OptionYesNoControl = _objInsuranceNeeds.optASU1
        ASU2OptionYesNoControl = _objInsuranceNeeds.optASU2
        PMILabel = _objInsuranceNeeds.lblPMI
        PMI1OptionYesNoControl = _objInsuranceNeeds.optPMI1
        PMI2OptionYesNoControl = _objInsuranceNeeds.optPMI2
        Build1OptionYesNoControl = _objInsuranceNeeds.optBuild1
        Build2OptionYesNoControl = _objInsuranceNeeds.optBuild2
        Cont1OptionYesNoControl = _objInsuranceNeeds.optCont1
        Cont2OptionYesNoControl = _objInsuranceNeeds.optCont2
        ' Assigned last; its setter attaches the validation handler, and both IsComplete and
        ' InitilizeScreen depend on this extender being set.
        MandatoryExtender = _objInsuranceNeeds.MandatoryExtender

      End Set
    End Property

    Private _MandatoryExtender As MandatoryExtender
    Public Property MandatoryExtender() As MandatoryExtender
      Get
        Return _MandatoryExtender
      End Get
      Set(ByVal value As MandatoryExtender)
        _MandatoryExtender = value
        ' Uses the property getter, which already returns the value just stored; ControlValidating
        ' events from the extender reach this controller from here on.
        AddHandler MandatoryExtender.ControlValidating, AddressOf MandatoryExtender_ControlValidating
      End Set
    End Property
#Region "Life Cover Control"
    Private _objLifeCoverControl As LifeTerm
    Protected Property LifeCoverControl() As LifeTerm
      Get
        Return _objLifeCoverControl
      End Get
      Set(ByVal value As LifeTerm)
        _objLifeCoverControl = value
        ' Gives the life control a reference back to this controller; the option and quote-button
        ' assignments that follow each attach a handler through their own setters.
        _objLifeCoverControl.Controller = Me
        LifeGoodHealth1OptionMoreControl = _objLifeCoverControl.optMoreHealth1
        LifeGoodHealth2OptionMoreControl = _objLifeCoverControl.optMoreHealth2
        LifeSmoker1OptionMoreControl = _objLifeCoverControl.optMoreSmoking1
        LifeSmoker2OptionMoreControl = _objLifeCoverControl.optMoreSmoking2
        LifeTermQuote1Button = _objLifeCoverControl.BInsuranceQuote1
        LifeTermQuote2Button = _objLifeCoverControl.BInsuranceQuote2
        ' CheckCI raised by the life control is handled by CheckCIOption;
        ' CIOptionYesNoValueChangedHandler calls the life control's RaiseCheckCIEvent after a
        ' critical illness yes/no option changes.
        AddHandler _objLifeCoverControl.CheckCI, AddressOf CheckCIOption
      End Set
    End Property
    Private _objLifeGoodHealth1OptionMoreControl As OptMore
    Private Property LifeGoodHealth1OptionMoreControl() As OptMore
      Get
        Return _objLifeGoodHealth1OptionMoreControl
      End Get
      Set(ByVal value As OptMore)
        _objLifeGoodHealth1OptionMoreControl = value
        ' Both applicants' good-health options share one handler, which tells them apart by
        ' comparing the sender with these properties, so each property must hold the very control
        ' instance that raises the event.
        AddHandler _objLifeGoodHealth1OptionMoreControl.ValueChanged, AddressOf LifeGoodHealthOptionMoreControlValueChangedHandler
      End Set
    End Property

    Private _objLifeGoodHealth2OptionMoreControl As OptMore
    Private Property LifeGoodHealth2OptionMoreControl() As OptMore
      Get
        Return _objLifeGoodHealth2OptionMoreControl
      End Get
      Set(ByVal value As OptMore)
        _objLifeGoodHealth2OptionMoreControl = value
        AddHandler _objLifeGoodHealth2OptionMoreControl.ValueChanged, AddressOf LifeGoodHealthOptionMoreControlValueChangedHandler
      End Set
    End Property

    Private _objLifeSmoker1OptionMoreControl As OptMore
    Private Property LifeSmoker1OptionMoreControl() As OptMore
      Get
        Return _objLifeSmoker1OptionMoreControl
      End Get
      Set(ByVal value As OptMore)
        _objLifeSmoker1OptionMoreControl = value
        ' Smoker options for both applicants likewise share one handler keyed on sender identity.
        AddHandler _objLifeSmoker1OptionMoreControl.ValueChanged, AddressOf LifeSmokerOptionMoreControlValueChangedHandler
      End Set
    End Property

    Private _objLifeSmoker2OptionMoreControl As OptMore
    Private Property LifeSmoker2OptionMoreControl() As OptMore
      Get
        Return _objLifeSmoker2OptionMoreControl
      End Get
      Set(ByVal value As OptMore)
        _objLifeSmoker2OptionMoreControl = value
        AddHandler _objLifeSmoker2OptionMoreControl.ValueChanged, AddressOf LifeSmokerOptionMoreControlValueChangedHandler
      End Set
    End Property

#End Region
#Region "Quoting Buttons"
    Private _ButtonLifeTermQuote1 As Button
    Public Property LifeTermQuote1Button As Button
      Get
        Return _ButtonLifeTermQuote1
      End Get
      Set(ByVal value As Button)
        _ButtonLifeTermQuote1 = value
        ' Each applicant's life quote button gets its own click handler rather than a shared one.
        AddHandler _ButtonLifeTermQuote1.Click, AddressOf LifeTermQuote1ClickHandler
      End Set
    End Property
    Private _ButtonLifeTermQuote2 As Button
    Public Property LifeTermQuote2Button As Button
      Get
        Return _ButtonLifeTermQuote2
      End Get
      Set(ByVal value As Button)
        _ButtonLifeTermQuote2 = value
        AddHandler _ButtonLifeTermQuote2.Click, AddressOf LifeTermQuote2ClickHandler
      End Set
    End Property
#Region "Critical Illness"
    Private _objCICCoverControl As CriticalIllness
    Protected Property CICCoverControl() As CriticalIllness
      Get
        Return _objCICCoverControl
      End Get
      Set(ByVal value As CriticalIllness)
        _objCICCoverControl = value
        ' As for the life control: the CI control reads the client through this controller, and
        ' its health, smoker and quote controls are wired here.
        _objCICCoverControl.Controller = Me
        ' The CI health and smoker options go to the CI handlers, separate from the life ones, so
        ' the sender passed on to FieldChange shows which tab a change came from.
        CIGoodHealth1OptionMoreControl = _objCICCoverControl.optMoreHealth1
        CIGoodHealth2OptionMoreControl = _objCICCoverControl.optMoreHealth2
        CISmoker1OptionMoreControl = _objCICCoverControl.optMoreSmoking1
        CISmoker2OptionMoreControl = _objCICCoverControl.optMoreSmoking2
        CriticalIllnessQuote1Button = _objCICCoverControl.ButtonQuote1
        CriticalIllnessQuote2Button = _objCICCoverControl.ButtonQuote2
      End Set
    End Property
#Region "Critical Illness Quoting Buttons"
    Private _ButtonCriticalIllnessQuote1 As Button
    Public Property CriticalIllnessQuote1Button As Button
      Get
        Return _ButtonCriticalIllnessQuote1
      End Get
      Set(ByVal value As Button)
        _ButtonCriticalIllnessQuote1 = value
        AddHandler _ButtonCriticalIllnessQuote1.Click, AddressOf CriticalIllnessQuote1ClickHandler
      End Set
    End Property
    Private _ButtonCriticalIllnessQuote2 As Button
    Public Property CriticalIllnessQuote2Button As Button
      Get
        Return _ButtonCriticalIllnessQuote2
      End Get
      Set(ByVal value As Button)
        _ButtonCriticalIllnessQuote2 = value
        AddHandler _ButtonCriticalIllnessQuote2.Click, AddressOf CriticalIllnessQuote2ClickHandler
      End Set
    End Property
#End Region
#End Region
    Private _objCIGoodHealth1OptionMoreControl As OptMore
    Private Property CIGoodHealth1OptionMoreControl() As OptMore
      Get
        Return _objCIGoodHealth1OptionMoreControl
      End Get
      Set(ByVal value As OptMore)
        _objCIGoodHealth1OptionMoreControl = value
        ' Shares CIGoodHealthOptionMoreControlValueChangedHandler with the second applicant's
        ' option; the handler maps this instance to applicant 1.
        AddHandler _objCIGoodHealth1OptionMoreControl.ValueChanged, AddressOf CIGoodHealthOptionMoreControlValueChangedHandler
      End Set
    End Property


    Private _objCIGoodHealth2OptionMoreControl As OptMore
    Private Property CIGoodHealth2OptionMoreControl() As OptMore
      Get
        Return _objCIGoodHealth2OptionMoreControl
      End Get
      Set(ByVal value As OptMore)
        _objCIGoodHealth2OptionMoreControl = value
        AddHandler _objCIGoodHealth2OptionMoreControl.ValueChanged, AddressOf CIGoodHealthOptionMoreControlValueChangedHandler
      End Set
    End Property

    Private _objCISmoker1OptionMoreControl As OptMore
    Private Property CISmoker1OptionMoreControl() As OptMore
      Get
        Return _objCISmoker1OptionMoreControl
      End Get
      Set(ByVal value As OptMore)
        _objCISmoker1OptionMoreControl = value
        AddHandler _objCISmoker1OptionMoreControl.ValueChanged, AddressOf CISmokerOptionMoreControlValueChangedHandler
      End Set
    End Property

    Private _objCISmoker2OptionMoreControl As OptMore
    Private Property CISmoker2OptionMoreControl() As OptMore
      Get
        Return _objCISmoker2OptionMoreControl
      End Get
      Set(ByVal value As OptMore)
        _objCISmoker2OptionMoreControl = value
        AddHandler _objCISmoker2OptionMoreControl.ValueChanged, AddressOf CISmokerOptionMoreControlValueChangedHandler
      End Set
    End Property
#End Region
#Region "ASU"
    Private _objASU1Control As ASUControl
    Protected Property ASU1Control() As ASUControl
      Get
        Return _objASU1Control
      End Get
      Set(ByVal value As ASUControl)
        _objASU1Control = value
        ' ASURequired goes to ASU1RequiredHandler, while FieldChange from the ASU control is
        ' forwarded straight into ForceFieldChange with its sender unchanged, which is the sender
        ' BindField later compares with _objASU1Control.
        AddHandler _objASU1Control.ASURequired, AddressOf ASU1RequiredHandler
        AddHandler _objASU1Control.FieldChange, AddressOf Me.ForceFieldChange
        ' Assigning through the properties rather than the fields is what attaches the click
        ' handlers for both applicants' ASU quote buttons.
        Me.ASUQuote1Button = _objASU1Control.App1AsuQuoteButton
        Me.ASUQuote2Button = _objASU1Control.App2AsuQuoteButton
      End Set
    End Property


#Region "ASU Quoting Button"
    Private _ASUQuote1Button As Button
    Public Property ASUQuote1Button() As Button
      Get
        Return _ASUQuote1Button
      End Get
      Set(ByVal value As Button)
        _ASUQuote1Button = value
        AddHandler _ASUQuote1Button.Click, AddressOf ASUQuote1ClickHandler
      End Set
    End Property

    Private _ASUQuote2Button As Button
    Public Property ASUQuote2Button() As Button
      Get
        Return _ASUQuote2Button
      End Get
      Set(ByVal value As Button)
        _ASUQuote2Button = value
        AddHandler _ASUQuote2Button.Click, AddressOf ASUQuote2ClickHandler
      End Set
    End Property
#End Region
#End Region
#Region "IP"

    Private _objIPControl As IncomeProtectionControl
    Protected Property IPControl() As IncomeProtectionControl
      Get
        Return _objIPControl
      End Get
      Set(ByVal value As IncomeProtectionControl)
        _objIPControl = value
        ' Mirrors the ASU wiring: IP FieldChange events become this controller's FieldChange with
        ' the IP control's sender kept, which BindField uses to copy ASU fields across to the ASU
        ' control.
        AddHandler _objIPControl.IncomeProtectionRequired, AddressOf IncomeProtection1RequiredHandler
        AddHandler _objIPControl.FieldChange, AddressOf Me.ForceFieldChange
        Me.IPQuote1Button = _objIPControl.IPQuote1Button
        Me.IPQuote2Button = _objIPControl.IPQuote2Button
      End Set
    End Property

#Region "Control Properties"
    Private _PHIQuote1Button As Button
    Private _PHIQuote2Button As Button

    Private _IPQuote1Button As Button
    Public Property IPQuote1Button() As Button
      Get
        Return _IPQuote1Button
      End Get
      Set(value As Button)
        _IPQuote1Button = value
        AddHandler _IPQuote1Button.Click, AddressOf IPQuote1ClickHandler
      End Set
    End Property

    Private _IPQuote2Button As Button
    Public Property IPQuote2Button() As Button
      Get
        Return _IPQuote2Button
      End Get
      Set(value As Button)
        _IPQuote2Button = value
        AddHandler _IPQuote2Button.Click, AddressOf IPQuote2ClickHandler
      End Set
    End Property
#End Region
#End Region
#Region "Building and Contents"

    Private _objBuildingsContentsControl As BuildingsContentsCtl
    Protected Overridable Property BuildingsContentsControl() As BuildingsContentsCtl
      Get
        Return _objBuildingsContentsControl
      End Get
      Set(ByVal value As BuildingsContentsCtl)
        _objBuildingsContentsControl = value
        ' Every control assigned here is switched to show its buildings section; no handlers are
        ' attached to it, as the building and contents yes/no options are wired through their own
        ' properties.
        _objBuildingsContentsControl.ShowBuildings = True
      End Set
    End Property
#End Region
#Region "UI Controls"
    Private _objInsuranceTabControl As TabControl
    ''' <summary>
    ''' Its pages are cleared and rebuilt by InitilizeScreen; the tab page properties keep
    ''' references to pages even while they are not in the control.
    ''' </summary>
    Protected Property InsuranceTabControl() As TabControl
      Get
        Return _objInsuranceTabControl
      End Get
      Set(ByVal value As TabControl)
        _objInsuranceTabControl = value
      End Set
    End Property

    Private _objNeedsTabPage As TabPage 'Only ever made invisible
    Protected Property NeedsTabPage() As TabPage
      Get
        Return _objNeedsTabPage
      End Get
      Set(ByVal value As TabPage)
        _objNeedsTabPage = value
      End Set
    End Property
    Private _objPHITabPage As TabPage

    Private _objASUTabPage As TabPage
    ''' <summary>
    ''' Overridable like the other tab page properties, so a derived class can return a different
    ''' page.
    ''' </summary>
    Protected Overridable Property ASUTabPage() As TabPage
      Get
        Return _objASUTabPage
      End Get
      Set(ByVal value As TabPage)
        _objASUTabPage = value
      End Set
    End Property


    Private _objIPTabPage As TabPage
    Protected Overridable Property IPTabPage() As TabPage
      Get
        Return _objIPTabPage
      End Get
      Set(ByVal value As TabPage)
        _objIPTabPage = value
      End Set
    End Property

    Private _objBCTabPage As TabPage
    Protected Overridable Property BCTabPage() As TabPage
      Get
        Return _objBCTabPage
      End Get
      Set(ByVal value As TabPage)
        _objBCTabPage = value
      End Set
    End Property


    Private _objLifeTabPage As TabPage
    Protected Overridable Property LifeTabPage() As TabPage
      Get
        Return _objLifeTabPage
      End Get
      Set(ByVal value As TabPage)
        _objLifeTabPage = value
      End Set
    End Property

    Private _objCICTabPage As TabPage
    Protected Overridable Property CICTabPage() As TabPage
      Get
        Return _objCICTabPage
      End Get
      Set(ByVal value As TabPage)
        _objCICTabPage = value
      End Set
    End Property

    Private _objJointPanel As Panel

    Protected Property JointPanel() As Panel
      Get
        Return _objJointPanel
      End Get
      Set(ByVal value As Panel)
        _objJointPanel = value
      End Set
    End Property

#End Region
    'Life Death Control
    Private _objLife1OptionYesNoControl As OptionYesNo
    ''' <summary>
    ''' Both applicants' life yes/no options share LifeOptionYesNoValueChangedHandler.
    ''' </summary>
    Protected Property Life1OptionYesNoControl() As OptionYesNo
      Get
        Return _objLife1OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objLife1OptionYesNoControl = value
        AddHandler _objLife1OptionYesNoControl.ValueChanged, AddressOf LifeOptionYesNoValueChangedHandler
      End Set
    End Property

    Private _objLife2OptionYesNoControl As OptionYesNo
    Protected Property Life2OptionYesNoControl() As OptionYesNo
      Get
        Return _objLife2OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objLife2OptionYesNoControl = value
        AddHandler _objLife2OptionYesNoControl.ValueChanged, AddressOf LifeOptionYesNoValueChangedHandler
      End Set
    End Property
    'Add Crit Ill Control
    Private _objCI1OptionYesNoControl As OptionYesNo
    Protected Property CI1OptionYesNoControl() As OptionYesNo
      Get
        Return _objCI1OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objCI1OptionYesNoControl = value
        ' Both CI yes/no options go to CIOptionYesNoValueChangedHandler, which re-checks the CI
        ' tab and then calls into the life control.
        AddHandler _objCI1OptionYesNoControl.ValueChanged, AddressOf CIOptionYesNoValueChangedHandler
      End Set
    End Property

    Private _objCI2OptionYesNoControl As OptionYesNo
    Protected Property CI2OptionYesNoControl() As OptionYesNo
      Get
        Return _objCI2OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objCI2OptionYesNoControl = value
        AddHandler _objCI2OptionYesNoControl.ValueChanged, AddressOf CIOptionYesNoValueChangedHandler
      End Set
    End Property

    'ASU Control
    Private _objASU1OptionYesNoControl As OptionYesNo
    Protected Property ASU1OptionYesNoControl() As OptionYesNo
      Get
        Return _objASU1OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objASU1OptionYesNoControl = value
        ' Both applicants' ASU yes/no options share ASUOptionYesNoValueChangedHandler.
        AddHandler _objASU1OptionYesNoControl.ValueChanged, AddressOf ASUOptionYesNoValueChangedHandler
      End Set
    End Property

    Private _objASU2OptionYesNoControl As OptionYesNo
    Protected Property ASU2OptionYesNoControl() As OptionYesNo
      Get
        Return _objASU2OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objASU2OptionYesNoControl = value
        AddHandler _objASU2OptionYesNoControl.ValueChanged, AddressOf ASUOptionYesNoValueChangedHandler
      End Set
    End Property

    ''' <summary>
    ''' Unlike the other yes/no options, the PMI label and options get no handler here; the
    ''' controller only holds references to them.
    ''' </summary>
    Private _objPMILabel As Label
    Protected Property PMILabel() As Label
      Get
        Return _objPMILabel
      End Get
      Set(ByVal value As Label)
        _objPMILabel = value
      End Set
    End Property

    Private _objPMI1OptionYesNoControl As OptionYesNo
    Protected Property PMI1OptionYesNoControl() As OptionYesNo
      Get
        Return _objPMI1OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objPMI1OptionYesNoControl = value
      End Set
    End Property

    Private _objPMI2OptionYesNoControl As OptionYesNo
    Protected Property PMI2OptionYesNoControl() As OptionYesNo
      Get
        Return _objPMI2OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objPMI2OptionYesNoControl = value
      End Set
    End Property

    Private _objBuild1OptionYesNoControl As OptionYesNo
    Protected Property Build1OptionYesNoControl() As OptionYesNo
      Get
        Return _objBuild1OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objBuild1OptionYesNoControl = value
        ' All four building and contents options, for both applicants, share
        ' BuildContOptionYesNoValueChangedHandler.
        AddHandler _objBuild1OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
      End Set
    End Property

    Private _objBuild2OptionYesNoControl As OptionYesNo
    Protected Property Build2OptionYesNoControl() As OptionYesNo
      Get
        Return _objBuild2OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objBuild2OptionYesNoControl = value
        AddHandler _objBuild2OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
      End Set
    End Property

    Private _objCont1OptionYesNoControl As OptionYesNo
    Protected Property Cont1OptionYesNoControl() As OptionYesNo
      Get
        Return _objCont1OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objCont1OptionYesNoControl = value
        AddHandler _objCont1OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
      End Set
    End Property

    Private _objCont2OptionYesNoControl As OptionYesNo
    Protected Property Cont2OptionYesNoControl() As OptionYesNo
      Get
        Return _objCont2OptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objCont2OptionYesNoControl = value
        AddHandler _objCont2OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
      End Set
    End Property


    ''' <summary>
    ''' The InsuranceNeeds setter assigns neither this nor LifeTrustOptionYesNoControl, so both stay
    ''' Nothing until assigned through their properties.
    ''' </summary>
    Private _objLifeDeathComboBox As ComboBox
    Protected Property LifeDeathComboBox() As ComboBox
      Get
        Return _objLifeDeathComboBox
      End Get
      Set(ByVal value As ComboBox)
        _objLifeDeathComboBox = value
      End Set
    End Property

    Private _objLifeTrustOptionYesNoControl As OptionYesNo
    Protected Property LifeTrustOptionYesNoControl() As OptionYesNo
      Get
        Return _objLifeTrustOptionYesNoControl
      End Get
      Set(ByVal value As OptionYesNo)
        _objLifeTrustOptionYesNoControl = value
      End Set
    End Property


#End Region
#Region "Private Variables"

    Private _FactFindController As FactFindController
    Private _objBinding As Boolean
#End Region
#Region "Private Properties"
    ''' <summary>
    ''' True only while BindField runs. The health and smoker ValueChanged handlers check it, so
    ''' values BindField writes into sibling controls do not raise FieldChange again and bounce
    ''' between the life and CI tabs.
    ''' </summary>
    Private Property Binding() As Boolean
      Get
        Return _objBinding
      End Get
      Set(ByVal value As Boolean)
        _objBinding = value
      End Set
    End Property
#End Region
#Region "Events"

    ''' <summary>
    ''' Raised by ForceFieldChange; the arguments carry the source control, the applicant number 1
    ''' or 2, which field changed, the new value and its type.
    ''' </summary>
    Public Event FieldChange(ByVal sender As Object, ByVal pintApplicant As Integer,
                            ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As Type) Implements IFieldBinding.FieldChange
    Public Event FactFindControlValidating(ByVal sender As System.Object, ByVal e As FactFindEventArgs) Implements IInsuranceNeedsController.FactFindControlValidating

    ''' <summary>
    ''' Last LoanTerm value received through BindField, kept as text; it is Nothing until such a
    ''' binding arrives, and GetNewMortgageTerm hands it out through its ByRef argument.
    ''' </summary>
    Private mNewMortgageTerm As String
    Private Sub GetNewMortgageTerm(ByRef Term As String)
      Term = mNewMortgageTerm
    End Sub

#End Region
#Region "Functions and Subs"

    ''' <summary>
    ''' Picks an income by the protection-for label: "1st App" or "2nd App" return that applicant's
    ''' basic income, "Joint" adds both, and "Both" returns the caller's own applicant chosen by
    ''' IsCalledFromFirstApp. A null income counts as 0. Example: incomes 30000 and null give 30000
    ''' for "Joint" and 0 for "Both" called from the second applicant.
    ''' </summary>
    Private Function GetSalary(ByVal app As String, ByVal IsCalledFromFirstApp As Boolean) As Decimal
      Dim dr As ClientDataSet.ClientRow = CType(ClientData.DB.Client.Rows(0), ClientDataSet.ClientRow)
      Dim jointIncome As Integer
      If dr Is Nothing Then
        Return 0
      End If
      Select Case app
        Case "1st App"
          If dr.IsBasic_Income_1Null Then
            Return 0
          Else
            Return dr.Basic_Income_1
          End If
        Case "2nd App"
          If dr.IsBasic_Income_2Null Then
            Return 0
          Else
            Return dr.Basic_Income_2
          End If
        Case "Joint"
          jointIncome = 0
          If Not dr.IsBasic_Income_1Null Then jointIncome = jointIncome + dr.Basic_Income_1
          If Not dr.IsBasic_Income_2Null Then jointIncome = jointIncome + dr.Basic_Income_2
          Return jointIncome
        Case "Both"
          If IsCalledFromFirstApp Then
            If Not dr.IsBasic_Income_1Null Then
              Return dr.Basic_Income_1
            Else
              Return 0
            End If
          Else
            If Not dr.IsBasic_Income_2Null Then
              Return dr.Basic_Income_2
            Else
              Return 0
            End If
          End If
        ' Any other label returns Nothing, which a Decimal function hands back as 0.
        Case Else
          Return Nothing
      End Select
    End Function
    ''' <summary>
    ''' Annual premium as a percentage of income: Income 40000 and Percentage 5 give 40000 * 5 / 100
    ''' = 2000, with the division done in Decimal arithmetic.
    ''' </summary>
    Private Function CalcPremiumPerYear(ByVal Income As Decimal, ByVal Percentage As Integer) As Decimal
      Return Income * Percentage / CDec(100)
    End Function
    ''' <summary>
    ''' Builds the first applicant's ASU request. The holder follows cboASUFor, the benefit is
    ''' monthly with no increase rate, and the same benefit figure fills both BenefitAmount and
    ''' MonthlyPayment. Cover counts as critical illness only when the type text is exactly "Acc
    ''' &amp; Sick".
    ''' </summary>
    Private Function GetClientInfoASU1() As ClientInformation
      Dim Client As ClientInformation = GetClientInfoFromFirstApp(ASU1Control.cboASUFor.Text)
      With Client.InsuranceRequest
        .Term = ASU1Control.numASUterm.ValueAsInteger
        .BenefitAmount = ASU1Control.numASUbenefit.GetDecimal
        .MonthlyPayment = ASU1Control.numASUbenefit.GetDecimal
        .BenefitBasis = eBenefitBasis.BenefitBasisMonthly
        .BenefitRate = eBenefitRate.BenefitRateNone
        .isCriticalIllness = ASU1Control.cboASUtype.Text.Equals("Acc & Sick")
        ' Terminal illness copies the critical illness flag just set, so these two assignments
        ' must stay in this order.
        .IncludeTerminalIllness = .isCriticalIllness
      End With
      Return Client
    End Function
    Private Function GetClientInfoASU2() As ClientInformation

      ' The second applicant reads the same cboASUFor as the first, so with "Joint" selected both
      ' requests get the joint holder; only term, benefit and type come from the second set of
      ' fields.
      Dim Client As ClientInformation = GetClientInfoFromSecondApp(ASU1Control.cboASUFor.Text)
      With Client.InsuranceRequest
        .Term = ASU1Control.numASUterm2.ValueAsInteger
        .BenefitAmount = ASU1Control.numASUBenefit2.GetDecimal
        .MonthlyPayment = ASU1Control.numASUBenefit2.GetDecimal
        .BenefitBasis = eBenefitBasis.BenefitBasisMonthly
        .BenefitRate = eBenefitRate.BenefitRateNone
        .isCriticalIllness = ASU1Control.cboASUType2.Text.Equals("Acc & Sick")
        .IncludeTerminalIllness = .isCriticalIllness
      End With
      Return Client
    End Function

    ''' <summary>
    ''' Builds the first applicant's income protection request. The term comes from numIPHowLong
    ''' when optIPrecIncome is set and from numIPYears otherwise; rate and basis are parsed from
    ''' combo text by Integrations, and critical illness and terminal illness are always off.
    ''' </summary>
    Private Function GetClientInfoIP1() As ClientInformation
      Dim Client As ClientInformation = GetClientInfoFromFirstApp(IPControl.cboIPfor.Text)
      With Client.InsuranceRequest
        .isCriticalIllness = False
        If IPControl.optIPrecIncome.GetValue Then
          .Term = IPControl.numIPHowLong.ValueAsInteger
        Else
          .Term = IPControl.numIPYears.ValueAsInteger
        End If
        .IsGuaranteed = IPControl.optIPGura.GetValue
        .BenefitRate = Integrations.StringToEnumBenefitRate(IPControl.cboIPIncrease.Text)
        .BenefitAmount = IPControl.numIPCover.GetDecimal
        .BenefitBasis = Integrations.StringToEnumBenefitBasis(IPControl.cboIPBasis.Text)
        .HasWaiver = IPControl.optIPWaiver.GetValue
        .IncludeTerminalIllness = False
      End With
      Return Client
    End Function

    ''' <summary>
    ''' Same as GetClientInfoIP1 but reads the second applicant's fields; the holder still follows
    ''' the shared cboIPfor, so "Joint" gives the joint holder here too.
    ''' </summary>
    Private Function GetClientInfoIP2() As ClientInformation
      Dim Client As ClientInformation = GetClientInfoFromSecondApp(IPControl.cboIPfor.Text)
      With Client.InsuranceRequest
        .isCriticalIllness = False
        If IPControl.optIPrecIncome2.GetValue Then
          .Term = IPControl.numIPHowLong2.ValueAsInteger
        Else
          .Term = IPControl.numIPYears2.ValueAsInteger
        End If
        .IsGuaranteed = IPControl.optIPGura2.GetValue
        .BenefitRate = Integrations.StringToEnumBenefitRate(IPControl.cboIPIncrease2.Text)
        .BenefitAmount = IPControl.numIPCover2.GetDecimal
        .BenefitBasis = Integrations.StringToEnumBenefitBasis(IPControl.cboIPBasis2.Text)
        .HasWaiver = IPControl.optIPWaiver2.GetValue
        .IncludeTerminalIllness = False
      End With
      Return Client
    End Function

    ''' <summary>
    ''' Builds the first applicant's critical illness request. The sum assured travels in
    ''' CISumassured while PremiumAmount and BenefitAmount are set to zero, and the increase rate
    ''' applies only on a level-increasing basis through SetBenefitRate.
    ''' </summary>
    Private Function GetClientInfoCriticalIllness1() As ClientInformation
      Dim Client As ClientInformation = GetClientInfoFromFirstApp(CICCoverControl.cboProtectFor.Text)
      With Client.InsuranceRequest
        .Term = _objCICCoverControl.numTermTerm1.GetInteger
        .BenefitBasis = Integrations.StringToEnumBenefitBasis(_objCICCoverControl.cboBasis1.Text)
        ' Must follow the BenefitBasis assignment, because SetBenefitRate reads the basis just
        ' stored.
        .BenefitRate = SetBenefitRate(.BenefitBasis, _objCICCoverControl.cboIncrease1.Text)
        .IsGuaranteed = _objCICCoverControl.optGura1.GetValue
        .HasWaiver = _objCICCoverControl.optWaiver1.GetValue
        .IncludeTerminalIllness = _objCICCoverControl.optTerminalIllness1.GetValue
        .isCriticalIllness = True
        .CISumassured = _objCICCoverControl.numTermCover1.GetDecimal
        .PremiumAmount = Decimal.Zero
        .BenefitAmount = Decimal.Zero
      End With

      Return Client
    End Function

    ''' <summary>
    ''' Second applicant's version, reading the second set of CI fields; the holder again follows
    ''' the shared cboProtectFor.
    ''' </summary>
    Private Function GetClientInfoCriticalIllness2() As ClientInformation
      Dim Client As ClientInformation = GetClientInfoFromSecondApp(CICCoverControl.cboProtectFor.Text)
      With Client.InsuranceRequest
        .Term = _objCICCoverControl.numTermTerm2.GetInteger
        .BenefitBasis = Integrations.StringToEnumBenefitBasis(_objCICCoverControl.cboBasis2.Text)
        .BenefitRate = SetBenefitRate(.BenefitBasis, _objCICCoverControl.cboIncrease2.Text)
        .IsGuaranteed = _objCICCoverControl.optGura2.GetValue
        .HasWaiver = _objCICCoverControl.optWaiver2.GetValue
        .IncludeTerminalIllness = _objCICCoverControl.optTerminalIllness2.GetValue
        .isCriticalIllness = True
        .CISumassured = _objCICCoverControl.numTermCover2.GetDecimal
        .PremiumAmount = Decimal.Zero
        .BenefitAmount = Decimal.Zero
      End With

      Return Client
    End Function
    ''' <summary>
    ''' Ignores pblnValue and re-reads the control's current value; it does nothing while Binding is
    ''' set, so values copied in by BindField are not echoed back. The sending control decides
    ''' whether applicant 1 or 2 is reported.
    ''' </summary>
    Private Sub CIGoodHealthOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
      If Not Binding Then
        If sender Is CIGoodHealth1OptionMoreControl Then
          ForceFieldChange(CIGoodHealth1OptionMoreControl, 1, FieldBinding.GoodHealth, CIGoodHealth1OptionMoreControl.GetValue, Type.GetType("Boolean"))
        ElseIf sender Is CIGoodHealth2OptionMoreControl Then
          ForceFieldChange(CIGoodHealth2OptionMoreControl, 2, FieldBinding.GoodHealth, CIGoodHealth2OptionMoreControl.GetValue, Type.GetType("Boolean"))

        End If
      End If
    End Sub

    Private Sub CISmokerOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
      If Not Binding Then
        If sender Is CISmoker1OptionMoreControl Then
          ForceFieldChange(CISmoker1OptionMoreControl, 1, FieldBinding.Smoking, CISmoker1OptionMoreControl.GetValue, Type.GetType("Boolean"))
        ElseIf sender Is CISmoker2OptionMoreControl Then
          ForceFieldChange(CISmoker2OptionMoreControl, 2, FieldBinding.Smoking, CISmoker2OptionMoreControl.GetValue, Type.GetType("Boolean"))

        End If
      End If
    End Sub

    ''' <summary>
    ''' Builds the first applicant's term life request. The cover amount is parsed from the
    ''' control's text, so text that does not parse leaves BenefitAmount at 0. Whether critical
    ''' illness is combined comes from the client's sales flags, not from the CI tab.
    ''' </summary>
    Private Function GetClientInfoLifeTerm1() As ClientInformation
      Dim Client As ClientInformation = GetClientInfoFromFirstApp(LifeCoverControl.cboProtectFor.Text)

      With Client.InsuranceRequest


        Dim BenefitAmount As Decimal
        .BenefitBasis = Integrations.StringToEnumBenefitBasis(LifeCoverControl.cboBasis1.Text)


        .BenefitRate = SetBenefitRate(.BenefitBasis, LifeCoverControl.cboIncrease1.Text)

        .HasWaiver = LifeCoverControl.optWaiver1.GetValue
        .IncludeTerminalIllness = LifeCoverControl.optTerminalIllness1.GetValue
        .IsGuaranteed = LifeCoverControl.optGura1.GetValue
        .Term = LifeCoverControl.numTermTerm1.ValueAsInteger

        Decimal.TryParse(LifeCoverControl.numTermCover1.Text, BenefitAmount)
        .BenefitAmount = BenefitAmount

        ' For joint cover either CombineCI flag turns on critical illness; for any other choice
        ' only the first flag counts. Example: CombineCI False and CombineCI_2 True give True with
        ' "Joint" but False with "1st App".
        If LifeCoverControl.cboProtectFor.Text = "Joint" Then

          If _objClientData.GetSalesRelatedBoolean("CombineCI") Or _objClientData.GetSalesRelatedBoolean("CombineCI_2") Then
            .isCriticalIllness = True
          Else
            .isCriticalIllness = False
          End If


        Else

          If _objClientData.GetSalesRelatedBoolean("CombineCI") Then
            .isCriticalIllness = True
          Else
            .isCriticalIllness = False
          End If

        End If

        ' The sum assured is taken from CITermCover only when critical illness is on; otherwise
        ' CISumassured is not set here.
        If .isCriticalIllness Then
          .CISumassured = _objClientData.GetSalesRelatedDecimal("CITermCover")
        End If

      End With
      Return Client
    End Function

    ''' <summary>
    ''' Second applicant's term life request; unlike the first, it checks only CombineCI_2 and
    ''' CITermCover_2, whatever cboProtectFor says.
    ''' </summary>
    Private Function GetClientInfoLifeTerm2() As ClientInformation
      Dim Client As ClientInformation = GetClientInfoFromSecondApp(LifeCoverControl.cboProtectFor.Text)
      With Client.InsuranceRequest
        Dim BenefitAmount As Decimal
        .BenefitBasis = Integrations.StringToEnumBenefitBasis(LifeCoverControl.cboBasis2.Text)


        .BenefitRate = SetBenefitRate(.BenefitBasis, LifeCoverControl.cboIncrease2.Text)

        .HasWaiver = LifeCoverControl.optWaiver2.GetValue
        .IncludeTerminalIllness = LifeCoverControl.optTerminalIllness2.GetValue
        .IsGuaranteed = LifeCoverControl.optGura2.GetValue
        .Term = LifeCoverControl.numTermTerm2.ValueAsInteger

        Decimal.TryParse(LifeCoverControl.numTermCover2.Text, BenefitAmount)
        .BenefitAmount = BenefitAmount

        If _objClientData.GetSalesRelatedBoolean("CombineCI_2") Then
          .isCriticalIllness = True

        Else
          .isCriticalIllness = False

        End If

        If .isCriticalIllness Then
          .CISumassured = _objClientData.GetSalesRelatedDecimal("CITermCover_2")
        End If

      End With
      Return Client
    End Function

    ''' <summary>
    ''' Life-tab twin of the CI health handler; the sender it passes on is what BindField compares
    ''' against so it does not write back into this same control.
    ''' </summary>
    Private Sub LifeGoodHealthOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
      If Not Binding Then
        If sender Is LifeGoodHealth1OptionMoreControl Then
          ForceFieldChange(LifeGoodHealth1OptionMoreControl, 1, FieldBinding.GoodHealth, LifeGoodHealth1OptionMoreControl.GetValue, Type.GetType("Boolean"))
        ElseIf sender Is LifeGoodHealth2OptionMoreControl Then
          ForceFieldChange(LifeGoodHealth2OptionMoreControl, 2, FieldBinding.GoodHealth, LifeGoodHealth2OptionMoreControl.GetValue, Type.GetType("Boolean"))

        End If
      End If
    End Sub

    ''' <summary>
    ''' Smoker counterpart of the life health handler, raising FieldBinding.Smoking for applicant 1
    ''' or 2.
    ''' </summary>
    Private Sub LifeSmokerOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
      If Not Binding Then
        If sender Is LifeSmoker1OptionMoreControl Then
          ForceFieldChange(LifeSmoker1OptionMoreControl, 1, FieldBinding.Smoking, LifeSmoker1OptionMoreControl.GetValue, Type.GetType("Boolean"))
        ElseIf sender Is LifeSmoker2OptionMoreControl Then
          ForceFieldChange(LifeSmoker2OptionMoreControl, 2, FieldBinding.Smoking, LifeSmoker2OptionMoreControl.GetValue, Type.GetType("Boolean"))

        End If
      End If
    End Sub


    ''' <summary>
    ''' Resets the tab control to the needs page alone; the other pages stay referenced by their
    ''' properties but leave the control. JointPanel is enabled only for a joint client, so
    ''' ClientData must be set first.
    ''' </summary>
    Public Overridable Sub InitilizeScreen() Implements IInsuranceNeedsController.InitilizeScreen

      InsuranceTabControl.TabPages.Clear()
      InsuranceTabControl.TabPages.Add(NeedsTabPage)


      JointPanel.Enabled = ClientData.isJoint
      WillQuestionVisible = True
      MandatoryExtender.SetAllControls(NeedsTabPage, True)
    End Sub

    ''' <summary>
    ''' Applies a value coming back through FieldChange. For GoodHealth and Smoking it sets the
    ''' matching option on both the life and CI controls except the sender; applicant numbers other
    ''' than 1 or 2 change nothing, and bindings not listed are ignored.
    ''' </summary>
    Public Overridable Sub BindField( _
                                      ByVal sender As Object, _
                                      ByVal pobjFieldBinding As FieldBinding, _
                                      ByVal pintApplicant As Integer, _
                                      ByVal pobjValue As Object, _
                                      ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField, IInsuranceNeedsController.BindField

      ' Raised for the whole Select so the ValueChanged handlers stay quiet while SetValue runs on
      ' the sibling options.
      Binding = True
      Select Case pobjFieldBinding

        Case FieldBinding.GoodHealth

          ' Example: applicant 1 ticks good health on the CI tab; the CI handler raises
          ' FieldChange with that option as sender, and when the value returns here only
          ' LifeCoverControl.optMoreHealth1 is set.
          If pintApplicant = 1 Then

            If sender IsNot CIGoodHealth1OptionMoreControl Then
              CICCoverControl.optMoreHealth1.SetValue(CBool(pobjValue))
            End If
            If sender IsNot LifeGoodHealth1OptionMoreControl Then
              LifeCoverControl.optMoreHealth1.SetValue(CBool(pobjValue))
            End If
          ElseIf pintApplicant = 2 Then
            If sender IsNot CIGoodHealth2OptionMoreControl Then
              CICCoverControl.optMoreHealth2.SetValue(CBool(pobjValue))
            End If
            If sender IsNot LifeGoodHealth2OptionMoreControl Then
              LifeCoverControl.optMoreHealth2.SetValue(CBool(pobjValue))
            End If

          End If

        Case FieldBinding.Smoking

          If pintApplicant = 1 Then
            If sender IsNot CISmoker1OptionMoreControl Then
              CICCoverControl.optMoreSmoking1.SetValue(CBool(pobjValue))
            End If
            If sender IsNot LifeSmoker1OptionMoreControl Then
              LifeCoverControl.optMoreSmoking1.SetValue(CBool(pobjValue))
            End If
          ElseIf pintApplicant = 2 Then
            If sender IsNot CISmoker2OptionMoreControl Then
              CICCoverControl.optMoreSmoking2.SetValue(CBool(pobjValue))
            End If
            If sender IsNot LifeSmoker2OptionMoreControl Then
              LifeCoverControl.optMoreSmoking2.SetValue(CBool(pobjValue))
            End If

          End If
        Case FieldBinding.LoanTerm
          mNewMortgageTerm = CStr(pobjValue)
        ' A change whose sender is the ASU control is bound into the IP control and the reverse;
        ' any other sender leaves both untouched.
        Case FieldBinding.ASU_Type, FieldBinding.ASU_Benefit, FieldBinding.ASU_For, FieldBinding.ASU_Term
          'set all three to avoid any comparing which member class...
          'If you have three controls change the type the middle control doesn´t change its value
          If sender Is _objASU1Control Then
            _objIPControl.BindField(sender,
                                    pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)
          ElseIf sender Is _objIPControl Then
            _objASU1Control.BindField(sender,
                                      pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)
          End If
      End Select
      Binding = False
    End Sub

    ''' <summary>
    ''' Public relay used by the option handlers and by the ASU and IP FieldChange events; it passes
    ''' its arguments on unchanged, keeping the original sender.
    ''' </summary>
    Public Sub ForceFieldChange(ByVal sender As Object, ByVal pintApplicant As Integer,
                                ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object,
                                ByVal pobjValueType As Type)

      RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)
    End Sub

    ''' <summary>
    ''' Ignores sender and value: re-evaluates the CI tab from both applicants' CI options, then
    ''' calls the life control's RaiseCheckCIEvent.
    ''' </summary>
    Private Sub CIOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
      TabCheck(CI1OptionYesNoControl, CI2OptionYesNoControl, CICTabPage)
      LifeCoverControl.RaiseCheckCIEvent()
    End Sub

    ''' <summary>
    ''' "Joint" gives the joint holder; any other text, including "2nd App", gives the first
    ''' applicant. The holder goes both into GetClientInfo and onto the request, and a Nothing
    ''' ProtectionFor makes the Equals call throw.
    ''' </summary>
    Friend Function GetClientInfoFromFirstApp(ByVal ProtectionFor As String) As ClientInformation
      Dim ClientInfo As New ClientInformation
      If ProtectionFor.Equals("Joint") Then
        ClientInfo = GetClientInfo(eClientInfoHolderInfo.ClientInfo_HI_Joint)
        ClientInfo.InsuranceRequest.Holder = eClientInfoHolderInfo.ClientInfo_HI_Joint
      Else
        ClientInfo = GetClientInfo(eClientInfoHolderInfo.ClientInfo_HI_App1)
        ClientInfo.InsuranceRequest.Holder = eClientInfoHolderInfo.ClientInfo_HI_App1
      End If
      Return ClientInfo
    End Function

    ''' <summary>
    ''' Same as GetClientInfoFromFirstApp with the second applicant as the non-joint holder; "Both",
    ''' for example, gives ClientInfo_HI_App2.
    ''' </summary>
    Friend Function GetClientInfoFromSecondApp(ByVal ProtectionFor As String) As ClientInformation
      Dim ClientInfo As New ClientInformation
      If ProtectionFor.Equals("Joint") Then
        ClientInfo = GetClientInfo(eClientInfoHolderInfo.ClientInfo_HI_Joint)
        ClientInfo.InsuranceRequest.Holder = eClientInfoHolderInfo.ClientInfo_HI_Joint
      Else
        ClientInfo = GetClientInfo(eClientInfoHolderInfo.ClientInfo_HI_App2)
        ClientInfo.InsuranceRequest.Holder = eClientInfoHolderInfo.ClientInfo_HI_App2
      End If
      Return ClientInfo
    End Function

    ''' <summary>
    ''' Builds the client from ClientData through Integrations for the given holder and marks it as
    ''' a new application.
    ''' </summary>
    Friend Function GetClientInfo(ByVal holder As eClientInfoHolderInfo) As ClientInformation
      Dim ClientInfo As New ClientInformation
      ClientInfo = Integrations.CreateClients(ClientData, holder)
      With ClientInfo
        ' The reference is "FF" plus the new object's hash code, so it depends on the instance
        ' rather than the client, and two calls for the same client normally produce different
        ' references.
        .ClientRef = "FF" & ClientInfo.GetHashCode.ToString
        .mode = Mode.NewApp
      End With
      Return ClientInfo
    End Function

    ''' <summary>
    ''' Address lookup is left to Integrations, using the same ClientData record as the requests.
    ''' </summary>
    Friend Function GetAddressData() As MortgageAddress
      Return Integrations.GetAddressData(ClientData)
    End Function

    ''' <summary>
    ''' The increase text matters only on a level-increasing basis; any other basis gives
    ''' BenefitRateNone and ignores the text entirely.
    ''' </summary>
    Friend Function SetBenefitRate(ByVal BenefitBasis As GalnoRix.Intergration.eBenefitBasis, ByVal Increase As String) As GalnoRix.Intergration.eBenefitRate
      If BenefitBasis <> eBenefitBasis.BenefitBasisLevel_Increasing Then
        Return eBenefitRate.BenefitRateNone
      Else
        Return Integrations.StringToEnumBenefitRate(Increase)
      End If
    End Function

    ''' <summary>
    ''' Explicit interface member forwarding to the Friend Overridable IsComplete, so a derived
    ''' class's override is what the interface reports.
    ''' </summary>
    Private Function IInsuranceNeedsController_IsComplete() As Boolean Implements IInsuranceNeedsController.IsComplete
      Return IsComplete()
    End Function


    ''' <summary>
    ''' Completeness is whatever the mandatory extender reports once ValidateAll has been run over
    ''' its controls.
    ''' </summary>
    Friend Overridable Function IsComplete() As Boolean
      MandatoryExtender.ValidateAll()
      Return MandatoryExtender.IsValid()
    End Function

#End Region 'comon

  End Class
End Namespace
