' Connects the Insurance Needs fact-find form to a client record. Assigning InsuranceNeedsControl
' copies the form's tab pages, sub-controls and yes/no option controls into properties, and many
' of those setters attach handlers for value changes, validation and 'required' events.
' InitilizeScreen cuts the tab control down to the Needs page, BindData loads twelve yes/no
' answers from the client's sales-related values, and the value-changed handlers pass each
' applicant pair to TabCheck with a tab page. The Mortgage DB helpers build integration client and
' address data from the same client, and IsComplete runs the mandatory extender's validation.
' ClientData has to be set before InsuranceNeedsControl, and Dispose detaches the handlers the
' setters attached.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports crm.lib.FaxControl
Imports crmCommon
Imports System.Data.SqlClient
Imports crm.lib.shared.BranchObjectModel
Imports GalnoRix.Intergration
Imports MB = GalnoRix.Intergration
Imports crmDBA

Imports crm.FactFindNew.Insurance.Binding


Namespace FactFindNew.Insurance
Partial Public Class InsuranceNeedsController
    Implements IDisposable, IFieldBinding, IInsuranceNeedsController


#Region " Dispose "

    ''' <summary>
    ''' Detaches the handlers that the property setters attached, so the form's controls no longer
    ''' hold delegates that call back into this controller. Only the ASU2 option, the
    ''' buildings/contents control, the ASU1 control and the PHI control are null-checked; every
    ''' other field used here must already be assigned, which happens when InsuranceNeedsControl is
    ''' set. The detaching runs at most once, because DisposedValue is checked first.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean) Implements IInsuranceNeedsController.Dispose
        If Not Me.DisposedValue Then
            If disposing Then
                RemoveHandler _objLife1OptionYesNoControl.ValueChanged, AddressOf LifeOptionYesNoValueChangedHandler
                RemoveHandler _objLife2OptionYesNoControl.ValueChanged, AddressOf LifeOptionYesNoValueChangedHandler
                RemoveHandler _objCI1OptionYesNoControl.ValueChanged, AddressOf CIOptionYesNoValueChangedHandler
                RemoveHandler _objCI2OptionYesNoControl.ValueChanged, AddressOf CIOptionYesNoValueChangedHandler
                RemoveHandler _objBuild1OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
                RemoveHandler _objBuild2OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
                RemoveHandler _objCont1OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
                RemoveHandler _objCont2OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
                RemoveHandler _objASU1OptionYesNoControl.ValueChanged, AddressOf ASUOptionYesNoValueChangedHandler
                If _objASU2OptionYesNoControl IsNot Nothing Then
                    RemoveHandler _objASU2OptionYesNoControl.ValueChanged, AddressOf ASUOptionYesNoValueChangedHandler
                End If
                RemoveHandler _objLifeCoverControl.FactFindControlValidating, AddressOf LifeCoverControlValidating
                If _objBuildingsContentsControl IsNot Nothing Then
                    RemoveHandler _objBuildingsContentsControl.FactFindControlValidating, AddressOf BCControlValidating
                End If
                RemoveHandler _MandatoryExtender.ControlValidating, AddressOf MandatoryExtender_ControlValidating
                If _objASU1Control IsNot Nothing Then
                    RemoveHandler _objASU1Control.ASURequired, AddressOf ASU1RequiredHandler
                    RemoveHandler _objASU1Control.IncomeProtectionRequired, AddressOf IncomeProtection1RequiredHandler
                End If
                If _objPHIControl IsNot Nothing Then
                    RemoveHandler _objPHIControl.PHIRequired, AddressOf PHIRequiredHandler
                End If
            End If
        End If
        ' Set even when disposing is False, so a later Dispose(True) call finds the flag set and
        ' detaches nothing.
        Me.DisposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs the managed cleanup path and tells the garbage collector not to run a finalizer for
        ' this object.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#Region " Region Fields "

    ''' <summary>
    ''' Raised through ForceFieldChange, which passes the sender, applicant number, binding, value
    ''' and value type straight through.
    ''' </summary>
    Public Event FieldChange As IFieldBinding.FieldChangeEventHandler Implements IFieldBinding.FieldChange

#End Region


#Region "Region MortgageDB "
    Public Event FactFindControlValidating As IInsuranceNeedsController.FactFindControlValidatingEventHandler Implements IInsuranceNeedsController.FactFindControlValidating
#End Region


#Region "Fields"

    ''' <summary>
    ''' Backs DisposedValue; once True, Dispose(Boolean) does no further work.
    ''' </summary>
    Private _blnDisposedValue As Boolean

    Private _objClientData As crmDBA.Client
    ''' <summary>
    ''' Row 0 of the client's Client and Client2 tables, cached each time ClientData is assigned.
    ''' </summary>
    Private _objClient1DataRow As crmDBA.ClientDataSet.ClientRow
    Private _objClient2DataRow As crmDBA.ClientDataSet.Client2Row
    Private _objInsuranceNeeds As InsuranceNeeds

    '..Needs
    Private _MandatoryExtender As crm.MandatoryExtender
    ''' <summary>
    ''' The life and CIC cover controls share the TermCICShared type, and both receive the
    ''' controller's current client data when they are assigned.
    ''' </summary>
    Private _objLifeCoverControl As TermCICShared
    Private _objCICCoverControl As TermCICShared
    '..Facts
    Private _objMaterialFactsLifeControl As MaterialFacts
    Private _objMaterialFactsCICControl As MaterialFacts

    Private _objPHIControl As PHI
    Private _objASU1Control As ASU
    Private _objBuildingsContentsControl As BuildingsContentsCtl
    ''' <summary>
    ''' The tab control that InitilizeScreen and the value-changed handlers work on; the TabPage
    ''' fields below keep references to every page, including the ones that TabPages.Clear takes out
    ''' of it.
    ''' </summary>
    Private _objInsuranceTabControl As System.Windows.Forms.TabControl

    Private _objNeedsTabPage As TabPage
    Private _objPHITabPage As TabPage
    Private _objASUTabPage As TabPage
    Private _objBCTabPage As TabPage
    Private _objLifeTabPage As TabPage
    Private _objCICTabPage As TabPage
    Private _objJointPanel As Panel

    Private _objLife1OptionYesNoControl As OptionYesNo
    Private _objLife2OptionYesNoControl As OptionYesNo
    ''' <summary>
    ''' Declared Protected rather than Private, so derived controllers can reach the
    ''' critical-illness option controls directly as well as through the overridable properties.
    ''' </summary>
    Protected _objCI1OptionYesNoControl As OptionYesNo
    Protected _objCI2OptionYesNoControl As OptionYesNo
    Private _objASU1OptionYesNoControl As OptionYesNo
    Private _objASU2OptionYesNoControl As OptionYesNo
    Private _objPMILabel As Label
    ''' <summary>
    ''' The PMI pair is loaded by BindData but, unlike the Life, CI, ASU, Build and Cont pairs, gets
    ''' no ValueChanged handler.
    ''' </summary>
    Private _objPMI1OptionYesNoControl As OptionYesNo
    Private _objPMI2OptionYesNoControl As OptionYesNo
    Private _objBuild1OptionYesNoControl As OptionYesNo
    Private _objBuild2OptionYesNoControl As OptionYesNo
    Private _objCont1OptionYesNoControl As OptionYesNo
    Private _objCont2OptionYesNoControl As OptionYesNo

    ''' <summary>
    ''' These references are taken from the form without attaching any handlers.
    ''' </summary>
    Private _objLifeDeathComboBox As ComboBox
    Private _objLifeTrustOptionYesNoControl As OptionYesNo
    Private _objLimitedBenefitsOptionYesNoControl As OptionYesNo
    Private _objExtraBenefitsOptionYesNoControl As OptionYesNo
    Private _objCICBuyBackOptionYesNoControl As OptionYesNo
    Private _objCICChildrenOptionYesNoControl As OptionYesNo
    Private _objPermanentDisabilityOptionYesNoControl As OptionYesNo

#End Region

#Region " Properties "

    Protected Property DisposedValue() As Boolean
        Get
            Return _blnDisposedValue
        End Get
        Set(ByVal Value As Boolean)
            _blnDisposedValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a client also caches the first row of its Client and Client2 tables, so both
    ''' tables must contain at least one row or the Rows(0) lookup throws. Assign this before
    ''' InsuranceNeedsControl, because the cover-control setters copy the client reference at the
    ''' moment they run.
    ''' </summary>
    Protected Property ClientData() As crmDBA.Client Implements IInsuranceNeedsController.ClientData
        Get
            Return _objClientData
        End Get
        Set(ByVal Value As crmDBA.Client)
            _objClientData = Value
            Me.Client1DataRow = CType(_objClientData.DB.Client.Rows(0), crmDBA.ClientDataSet.ClientRow)
            Me.Client2DataRow = CType(_objClientData.DB.Client2.Rows(0), crmDBA.ClientDataSet.Client2Row)
        End Set
    End Property

    Protected Property Client1DataRow() As crmDBA.ClientDataSet.ClientRow
        Get
            Return _objClient1DataRow
        End Get
        Set(ByVal Value As crmDBA.ClientDataSet.ClientRow)
            _objClient1DataRow = Value
        End Set
    End Property

    Protected Property Client2DataRow() As crmDBA.ClientDataSet.Client2Row
        Get
            Return _objClient2DataRow
        End Get
        Set(ByVal Value As crmDBA.ClientDataSet.Client2Row)
            _objClient2DataRow = Value
        End Set
    End Property

    ''' <summary>
    ''' Takes every sub-control from the form in one pass. Most setters called here dereference the
    ''' value they receive, through AddHandler or a property assignment, so the matching form
    ''' members must not be Nothing. The mandatory extender is assigned last.
    ''' </summary>
    Protected Overridable Property InsuranceNeedsControl() As InsuranceNeeds Implements IInsuranceNeedsController.InsuranceNeeds
        Get
            Return _objInsuranceNeeds
        End Get
        Set(ByVal Value As InsuranceNeeds)
            _objInsuranceNeeds = Value
            Me.LifeCoverControl = _objInsuranceNeeds.LifeCover1
            Me.CICCoverControl = _objInsuranceNeeds.CICcover
            Me.MaterialFactsLifeControl = _objInsuranceNeeds.matMaterialFactsLife
            Me.MaterialFactsCICControl = _objInsuranceNeeds.matMaterialFactsCIC
            Me.PHIControl = _objInsuranceNeeds.Phi1
            Me.ASU1Control = _objInsuranceNeeds.Asu1
            Me.BuildingsContentsControl = _objInsuranceNeeds.BuildingsContents_1
            Me.InsuranceTabControl = _objInsuranceNeeds.tabControlIns
            Me.NeedsTabPage = _objInsuranceNeeds.TabNeeds
            Me.PHITabPage = _objInsuranceNeeds.TabPHI
            Me.ASUTabPage = _objInsuranceNeeds.TabASU
            Me.BCTabPage = _objInsuranceNeeds.TabBC
            Me.LifeTabPage = _objInsuranceNeeds.TabLife
            Me.CICTabPage = _objInsuranceNeeds.TabCIC
            Me.JointPanel = _objInsuranceNeeds.PanelJoint
            Me.Life1OptionYesNoControl = _objInsuranceNeeds.optLife1
            Me.Life2OptionYesNoControl = _objInsuranceNeeds.optLife2
            Me.CI1OptionYesNoControl = _objInsuranceNeeds.optCI1
            Me.CI2OptionYesNoControl = _objInsuranceNeeds.optCI2
            Me.ASU1OptionYesNoControl = _objInsuranceNeeds.optASU1
            Me.ASU2OptionYesNoControl = _objInsuranceNeeds.optASU2
            Me.PMILabel = _objInsuranceNeeds.lblPMI
            Me.PMI1OptionYesNoControl = _objInsuranceNeeds.optPMI1
            Me.PMI2OptionYesNoControl = _objInsuranceNeeds.optPMI2
            Me.Build1OptionYesNoControl = _objInsuranceNeeds.optBuild1
            Me.Build2OptionYesNoControl = _objInsuranceNeeds.optBuild2
            Me.Cont1OptionYesNoControl = _objInsuranceNeeds.optCont1
            Me.Cont2OptionYesNoControl = _objInsuranceNeeds.optCont2
            Me.LifeDeathComboBox = _objInsuranceNeeds.cboLifeDeath
            Me.LifeTrustOptionYesNoControl = _objInsuranceNeeds.optLifeTrust
            Me.LimitedBenefitsOptionYesNoControl = _objInsuranceNeeds.optLimitedBenefits
            Me.ExtraBenefitsOptionYesNoControl = _objInsuranceNeeds.optExtBenefits
            Me.CICBuyBackOptionYesNoControl = _objInsuranceNeeds.optCICBuyBack
            Me.CICChildrenOptionYesNoControl = _objInsuranceNeeds.optCICchildren
            Me.PermanentDisabilityOptionYesNoControl = _objInsuranceNeeds.optCICPermDis

            ' MandatoryExtender control
            Me.MandatoryExtender = _objInsuranceNeeds.MandatoryExtender
        End Set
    End Property

    Public Property MandatoryExtender() As crm.MandatoryExtender
        Get
            Return _MandatoryExtender
        End Get

        Set(ByVal ExtenderObj As crm.MandatoryExtender)
            _MandatoryExtender = ExtenderObj
            ' The handler is attached on every assignment; Dispose removes it only from the
            ' extender held at that time.
            AddHandler MandatoryExtender.ControlValidating, AddressOf MandatoryExtender_ControlValidating
        End Set

    End Property


    Protected Property LifeCoverControl() As TermCICShared
        Get
            Return _objLifeCoverControl
        End Get
        Set(ByVal Value As TermCICShared)
            _objLifeCoverControl = Value
            ' Hands over the client reference held right now; if ClientData is assigned
            ' afterwards, this control keeps the earlier value, possibly Nothing.
            _objLifeCoverControl.ClientData = _objClientData
            ' Only the life cover control's validation is routed here; the CIC control receives
            ' the client but no validating handler.
            AddHandler _objLifeCoverControl.FactFindControlValidating, AddressOf LifeCoverControlValidating
        End Set
    End Property

    Protected Property CICCoverControl() As TermCICShared
        Get
            Return _objCICCoverControl
        End Get
        Set(ByVal Value As TermCICShared)
            _objCICCoverControl = Value
            _objCICCoverControl.ClientData = _objClientData
        End Set
    End Property

    Protected Property MaterialFactsLifeControl() As MaterialFacts
        Get
            Return _objMaterialFactsLifeControl
        End Get
        Set(ByVal Value As MaterialFacts)
            _objMaterialFactsLifeControl = Value
        End Set
    End Property

    Protected Property MaterialFactsCICControl() As MaterialFacts
        Get
            Return _objMaterialFactsCICControl
        End Get
        Set(ByVal Value As MaterialFacts)
            _objMaterialFactsCICControl = Value
        End Set
    End Property


    Protected Property PHIControl() As PHI
        Get
            Return _objPHIControl
        End Get

        Set(ByVal Value As PHI)
            _objPHIControl = Value
            AddHandler _objPHIControl.PHIRequired, AddressOf PHIRequiredHandler
        End Set
    End Property

    Protected Property ASU1Control() As ASU
        Get
            Return _objASU1Control
        End Get
        Set(ByVal Value As ASU)
            _objASU1Control = Value
            AddHandler _objASU1Control.ASURequired, AddressOf ASU1RequiredHandler
            AddHandler _objASU1Control.IncomeProtectionRequired, AddressOf IncomeProtection1RequiredHandler
        End Set
    End Property

    Protected Overridable Property BuildingsContentsControl() As BuildingsContentsCtl
        Get
            Return _objBuildingsContentsControl
        End Get
        Set(ByVal Value As BuildingsContentsCtl)
            _objBuildingsContentsControl = Value
            ' Buildings fields are switched on whenever a buildings/contents control is attached,
            ' whatever the client's answers are.
            _objBuildingsContentsControl.ShowBuildings = True
        End Set
    End Property

    Protected Property InsuranceTabControl() As System.Windows.Forms.TabControl
        Get
            Return _objInsuranceTabControl
        End Get
        Set(ByVal Value As System.Windows.Forms.TabControl)
            _objInsuranceTabControl = Value
        End Set
    End Property

    Protected Property NeedsTabPage() As TabPage
        Get
            Return _objNeedsTabPage
        End Get
        Set(ByVal Value As TabPage)
            _objNeedsTabPage = Value
        End Set
    End Property

    Protected Overridable Property PHITabPage() As TabPage
        Get
            Return _objPHITabPage
        End Get
        Set(ByVal Value As TabPage)
            _objPHITabPage = Value
        End Set
    End Property

    Protected Overridable Property ASUTabPage() As TabPage
        Get
            Return _objASUTabPage
        End Get
        Set(ByVal Value As TabPage)
            _objASUTabPage = Value
        End Set
    End Property

    Protected Overridable Property BCTabPage() As TabPage
        Get
            Return _objBCTabPage
        End Get
        Set(ByVal Value As TabPage)
            _objBCTabPage = Value
        End Set
    End Property

    Protected Overridable Property LifeTabPage() As TabPage
        Get
            Return _objLifeTabPage
        End Get
        Set(ByVal Value As TabPage)
            _objLifeTabPage = Value
        End Set
    End Property

    Protected Overridable Property CICTabPage() As TabPage
        Get
            Return _objCICTabPage
        End Get
        Set(ByVal Value As TabPage)
            _objCICTabPage = Value
        End Set
    End Property

    Protected Property JointPanel() As Panel
        Get
            Return _objJointPanel
        End Get
        Set(ByVal Value As Panel)
            _objJointPanel = Value
        End Set
    End Property

    Protected Property Life1OptionYesNoControl() As OptionYesNo
        Get
            Return _objLife1OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objLife1OptionYesNoControl = Value
            ' Both applicants' life options share one handler, which rechecks the Life tab from
            ' the pair of values.
            AddHandler _objLife1OptionYesNoControl.ValueChanged, AddressOf LifeOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Property Life2OptionYesNoControl() As OptionYesNo
        Get
            Return _objLife2OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objLife2OptionYesNoControl = Value
            AddHandler _objLife2OptionYesNoControl.ValueChanged, AddressOf LifeOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Overridable Property CI1OptionYesNoControl() As OptionYesNo
        Get
            Return _objCI1OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objCI1OptionYesNoControl = Value
            ' Both critical-illness options share CIOptionYesNoValueChangedHandler, which rechecks
            ' the CIC tab from the pair.
            AddHandler _objCI1OptionYesNoControl.ValueChanged, AddressOf CIOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Overridable Property CI2OptionYesNoControl() As OptionYesNo
        Get
            Return _objCI2OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objCI2OptionYesNoControl = Value
            AddHandler _objCI2OptionYesNoControl.ValueChanged, AddressOf CIOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Property ASU1OptionYesNoControl() As OptionYesNo
        Get
            Return _objASU1OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objASU1OptionYesNoControl = Value
            ' Both ASU options drive the PHI and ASU tab pages together through
            ' ASUOptionYesNoValueChangedHandler.
            AddHandler _objASU1OptionYesNoControl.ValueChanged, AddressOf ASUOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Property ASU2OptionYesNoControl() As OptionYesNo
        Get
            Return _objASU2OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objASU2OptionYesNoControl = Value
            AddHandler _objASU2OptionYesNoControl.ValueChanged, AddressOf ASUOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Property PMILabel() As Label
        Get
            Return _objPMILabel
        End Get
        Set(ByVal Value As Label)
            _objPMILabel = Value
        End Set
    End Property

    Protected Property PMI1OptionYesNoControl() As OptionYesNo
        Get
            Return _objPMI1OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objPMI1OptionYesNoControl = Value
        End Set
    End Property

    Protected Property PMI2OptionYesNoControl() As OptionYesNo
        Get
            Return _objPMI2OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objPMI2OptionYesNoControl = Value
        End Set
    End Property

    Protected Property Build1OptionYesNoControl() As OptionYesNo
        Get
            Return _objBuild1OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objBuild1OptionYesNoControl = Value
            ' All four building and contents options go to the same handler, which calls
            ' TabCheckBC.
            AddHandler _objBuild1OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Property Build2OptionYesNoControl() As OptionYesNo
        Get
            Return _objBuild2OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objBuild2OptionYesNoControl = Value
            AddHandler _objBuild2OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Property Cont1OptionYesNoControl() As OptionYesNo
        Get
            Return _objCont1OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objCont1OptionYesNoControl = Value
            AddHandler _objCont1OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Property Cont2OptionYesNoControl() As OptionYesNo
        Get
            Return _objCont2OptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objCont2OptionYesNoControl = Value
            AddHandler _objCont2OptionYesNoControl.ValueChanged, AddressOf BuildContOptionYesNoValueChangedHandler
        End Set
    End Property

    Protected Property LifeDeathComboBox() As ComboBox
        Get
            Return _objLifeDeathComboBox
        End Get
        Set(ByVal Value As ComboBox)
            _objLifeDeathComboBox = Value
        End Set
    End Property

    Protected Property LifeTrustOptionYesNoControl() As OptionYesNo
        Get
            Return _objLifeTrustOptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objLifeTrustOptionYesNoControl = Value
        End Set
    End Property

    Protected Property LimitedBenefitsOptionYesNoControl() As OptionYesNo
        Get
            Return _objLimitedBenefitsOptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objLimitedBenefitsOptionYesNoControl = Value
        End Set
    End Property

    Protected Property ExtraBenefitsOptionYesNoControl() As OptionYesNo
        Get
            Return _objExtraBenefitsOptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objExtraBenefitsOptionYesNoControl = Value
        End Set
    End Property

    Protected Property CICBuyBackOptionYesNoControl() As OptionYesNo
        Get
            Return _objCICBuyBackOptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objCICBuyBackOptionYesNoControl = Value
        End Set
    End Property

    Protected Property CICChildrenOptionYesNoControl() As OptionYesNo
        Get
            Return _objCICChildrenOptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objCICChildrenOptionYesNoControl = Value
        End Set
    End Property

    Protected Property PermanentDisabilityOptionYesNoControl() As OptionYesNo
        Get
            Return _objPermanentDisabilityOptionYesNoControl
        End Get
        Set(ByVal Value As OptionYesNo)
            _objPermanentDisabilityOptionYesNoControl = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Clears every page from the tab control and adds back only the Needs page; the other pages
    ''' stay in their properties but are not added here. The joint panel is enabled only when the
    ''' client is joint, and the mandatory extender is then applied to the controls on the Needs
    ''' page. InsuranceNeedsControl and ClientData must both be assigned before this runs.
    ''' </summary>
    Public Overridable Sub InitilizeScreen() Implements IInsuranceNeedsController.InitilizeScreen

        Me.InsuranceTabControl.TabPages.Clear()
        Me.InsuranceTabControl.TabPages.Add(Me.NeedsTabPage)

        Me.JointPanel.Enabled = Me.ClientData.isJoint()
        Me.WillQuestionVisible = False
        Me.MandatoryExtender.SetAllControls(DirectCast(NeedsTabPage, Control), True)

    End Sub

    ''' <summary>
    ''' Copies twelve sales-related values into the option controls; the key's suffix matches the
    ''' control's number, so Life1 feeds the first Life option and Life2 the second, and the CIC1
    ''' and CIC2 keys feed the CI controls. If SetValue raises ValueChanged, the tab checks wired by
    ''' the setters run during binding for every pair except PMI.
    ''' </summary>
    Public Overridable Sub BindData() Implements IInsuranceNeedsController.BindData
        Me.Life1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Life1"))
        Me.Life2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Life2"))
        Me.CI1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CIC1"))
        Me.CI2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("CIC2"))
        Me.ASU1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("ASU1"))
        Me.ASU2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("ASU2"))
        Me.PMI1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("PMI1"))
        Me.PMI2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("PMI2"))
        Me.Build1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Build1"))
        Me.Build2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Build2"))
        Me.Cont1OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Cont1"))
        Me.Cont2OptionYesNoControl.SetValue(ClientData.GetSalesRelatedValue("Cont2"))
    End Sub

    ''' <summary>
    ''' Has an empty body in this class and serves both the IFieldBinding and controller interfaces,
    ''' so a binding does nothing unless a derived controller overrides it.
    ''' </summary>
    Public Overridable Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, _
                                    ByVal pintApplicant As Integer, _
                                    ByVal pobjValue As Object, _
                                    ByVal pobjValueType As Type) Implements IFieldBinding.BindField, IInsuranceNeedsController.BindField
    End Sub

    ''' <summary>
    ''' Raises FieldChange on behalf of callers; the argument order differs from BindField, with the
    ''' applicant number placed before the binding.
    ''' </summary>
    Public Sub ForceFieldChange(ByVal sender As System.Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type)
        RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)
    End Sub

#Region " Value Changed Event Handlers "

    ''' <summary>
    ''' The sender and new value are ignored and both options are read again, so a change to either
    ''' applicant's option gives the same result.
    ''' </summary>
    Friend Overridable Sub LifeOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        Me.TabCheck(Me.Life1OptionYesNoControl, Me.Life2OptionYesNoControl, Me.LifeTabPage)
    End Sub

    Protected Overridable Sub CIOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        Me.TabCheck(Me.CI1OptionYesNoControl, Me.CI2OptionYesNoControl, Me.CICTabPage)
    End Sub

    ''' <summary>
    ''' TabCheckBC takes no arguments, so all four building and contents options go through one
    ''' combined check.
    ''' </summary>
    Friend Overridable Sub BuildContOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        Me.TabCheckBC()
    End Sub

    ''' <summary>
    ''' Both tab checks read the same ASU option pair, so the PHI and ASU pages follow the same two
    ''' answers.
    ''' </summary>
    Friend Overridable Sub ASUOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        ' Note that this event handler handles both the PHI and ASU tabpage
        Me.TabCheck(Me.ASU1OptionYesNoControl, Me.ASU2OptionYesNoControl, Me.PHITabPage)
        Me.TabCheck(Me.ASU1OptionYesNoControl, Me.ASU2OptionYesNoControl, Me.ASUTabPage)
        ' The reload runs only when the PHI page is in the tab control after the checks; IndexOf
        ' returns -1 when the page is absent.
        If Not InsuranceTabControl.TabPages.IndexOf(PHITabPage) = -1 Then
            'Reset the PHI and ASU Controls to get default IPs
            Me.PHIControl.LoadData(Me.ClientData)
            Me.ASU1Control.LoadData(Me.ClientData)
            'Reset the lables and forecolor as the property turns mandatory off pr on
            Me.MandatoryExtender.SetMandatoryStatus(Me.ASU1Control.chkASUreq, Me.ASU1Control, Me.ASU1Control.chkASUreq.Checked)
            Me.MandatoryExtender.SetMandatoryStatus(Me.ASU1Control.chkIncomeProtReq, Me.ASU1Control, Me.ASU1Control.chkIncomeProtReq.Checked)
            Me.MandatoryExtender.SetMandatoryStatus(Me.PHIControl.chkPHIRequired, Me.PHIControl, Me.PHIControl.chkPHIRequired.Checked)


        End If

    End Sub

#End Region

#Region "Mortgage DB"
    ''' <summary>
    ''' The local named ClientData hides the controller's ClientData property inside this method.
    ''' Only the exact text "Joint" gives holder 3, because String.Equals compares ordinally and is
    ''' case-sensitive, so "joint" in lower case falls through to holder 1. The integers are
    ''' converted implicitly to eClientInfoHolderInfo, which Option Strict Off allows, and the same
    ''' number is stored in InsuranceRequest.Holder. A Nothing argument throws when Equals is called
    ''' on it.
    ''' </summary>
    Friend Function GetClientInfoFromFirstApp(ByVal ProtectionFor As String) As ClientInformation

        Dim ClientData As New ClientInformation
        If ProtectionFor.Equals("Joint") Then
            ClientData = Me.GetClientInfo(3)
            ClientData.InsuranceRequest.Holder = 3
        Else
            ClientData = Me.GetClientInfo(1)
            ClientData.InsuranceRequest.Holder = 1
        End If
        Return ClientData

    End Function

    ''' <summary>
    ''' Same rule as the first-applicant version, except that a non-joint request uses holder 2:
    ''' "Joint" gives 3, while "Single" or any other text gives 2.
    ''' </summary>
    Friend Function GetClientInfoFromSecondApp(ByVal ProtectionFor As String) As ClientInformation

        Dim ClientData As New ClientInformation
        If ProtectionFor.Equals("Joint") Then
            ClientData = Me.GetClientInfo(3)
            ClientData.InsuranceRequest.Holder = 3
        Else
            ClientData = Me.GetClientInfo(2)
            ClientData.InsuranceRequest.Holder = 2
        End If
        Return ClientData

    End Function

    ''' <summary>
    ''' Builds the integration client from the controller's client data for the given holder. It
    ''' then sets a reference made of "FF" plus the decimal text of the returned object's hash code,
    ''' so a hash of 48213 gives "FF48213" and a negative hash gives "FF-" followed by digits. The
    ''' mode is always set to Live.
    ''' </summary>
    Friend Function GetClientInfo(ByVal holder As eClientInfoHolderInfo) As ClientInformation

        Dim ClientInfo As New ClientInformation

        ClientInfo = crmLinks.Integrations.CreateClients(Me.ClientData, holder)
        With ClientInfo
            .ClientRef = "FF" & ClientInfo.GetHashCode.ToString
            .mode = MB.Mode.Live
        End With

        Return ClientInfo

    End Function

    Friend Function GetAddressData() As MB.MortgageAddress

        ' Passes the controller's client straight to the integration helper.
        Return crmLinks.Integrations.GetAddressData(Me.ClientData)

    End Function

    ''' <summary>
    ''' Only an Increasing basis reads the Increase text, converting it through
    ''' StringToEnumBenefitRate; any other basis returns None whatever the text holds.
    ''' </summary>
    Friend Function SetBenefitRate(ByVal BenefitBasis As eBenefitBasis, ByVal Increase As String) As eBenefitRate

        If BenefitBasis = eBenefitBasis.Increasing Then
            Return crmLinks.Integrations.StringToEnumBenefitRate(Increase)
        Else
            Return eBenefitRate.None
        End If

    End Function

#End Region

#Region " Validation "

    Friend Overridable Function IsComplete() As Boolean Implements IInsuranceNeedsController.IsComplete
        ' ValidateAll must run before IsValid, so the result reflects the controls' current values
        ' rather than an earlier validation.
        MandatoryExtender.ValidateAll()
        Return MandatoryExtender.IsValid()
    End Function

#End Region

#End Region

End Class
End Namespace
