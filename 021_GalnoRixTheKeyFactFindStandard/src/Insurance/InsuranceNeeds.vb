' A fact-find user control that collects a client's insurance needs and hands all data work to an
' IInsuranceNeedsController. The controller gets client data in LoadData and writes it back in
' SaveData. Field binding requests are forwarded to it, and its FieldChange events are raised
' again from this control. The control itself handles screen behaviour only: will advice messages,
' enabling the protect-for combos, quote button setup, and showing or making mandatory the PMI and
' critical illness detail boxes.
Option Strict Off

Imports GalnoRix.Intergration
Imports GalnoRix.TheKey.FactFind.Standard.Insurance


Namespace Insurance
Public Class InsuranceNeeds
    Implements crm.FactFindNew.IFieldBinding

    ''' <summary>
    ''' Assigned only through the Controller setter, which ignores Nothing; every data method below
    ''' goes through it.
    ''' </summary>
    Private _objController As IInsuranceNeedsController
    Private _lngMortgageAmount       As Long

    Public Event FactFindControlValidating()
    
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        MortgageAmount = 0
        ' A controller is created only when a user is logged in, so without one Controller stays
        ' Nothing until a caller assigns it.
        If Not (crm.GlobalApp.User Is Nothing) Then Controller = New InsuranceNeedsController(Me)

    End Sub

    Public Event FieldChange As crm.FactFindNew.IFieldBinding.FieldChangeEventHandler Implements crm.FactFindNew.IFieldBinding.FieldChange

    Private _FactFindController As FactFindController

    Public Property FactFindController() As FactFindController
        Get
            Return _FactFindController
        End Get
        Set(ByVal Value As FactFindController)
            ' A Nothing value is ignored, so once a controller is assigned it cannot be cleared
            ' through this property.
            If Value Is Nothing Then Return
            _FactFindController = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' The flag is stored before the child controls are updated, because
            ' DisplayCorrectApplicantOptionsInList reads it back later.
            crm.ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
        Get
            Return mReadOnly
        End Get
    End Property
    Dim mReadOnly As Boolean = False

    Public Property Controller() As IInsuranceNeedsController
        Set(ByVal Value As IInsuranceNeedsController)

            If IsNothing(Value) Then Exit Property
            ' If the controller also implements IFieldBinding, its FieldChange events are
            ' re-raised as this control's own FieldChange through FieldChangeHandler.
            _objController = Value
            If TypeOf _objController Is crm.FactFindNew.IFieldBinding Then
                AddHandler CType(_objController, crm.FactFindNew.IFieldBinding).FieldChange, AddressOf Me.FieldChangeHandler
            End If

        End Set
        Get
            Return _objController
        End Get
    End Property

    Public Property MortgageAmount() As Long
        Get
            Return _lngMortgageAmount
        End Get
        Set(ByVal Value As Long)
            _lngMortgageAmount = Value
        End Set
    End Property

    Public ReadOnly Property IsComplete() As Boolean
        Get
            Return Controller.IsComplete
        End Get
    End Property

    Public Sub LoadData(ByVal pobjClientData As crmDBA.Client)

        ' The order matters: ClientData must be set before InitilizeScreen, BindData and
        ' BindDataCommon, since they work on that client.
        Controller.ClientData = pobjClientData
        Controller.InitilizeScreen()
        Controller.BindData()
        Controller.BindDataCommon()

    End Sub

    Public Sub SaveData()
        Controller.SaveData()
    End Sub

    ''' <summary>
    ''' A straight pass-through, so this control can stand in for its controller wherever an
    ''' IFieldBinding is expected.
    ''' </summary>
    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements crm.FactFindNew.IFieldBinding.BindField
        Controller.BindField(sender, pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)
    End Sub

    Private Sub FieldChangeHandler(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type)
        ' Re-raises with the same arguments; note that the applicant comes before the binding
        ' here, unlike in BindField.
        RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)
    End Sub

    Private Sub tabControlIns_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabControlIns.SelectedIndexChanged
        Me.Controller.IsComplete()
    End Sub

    Private Sub BuildingsContents_1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildingsContents_1.Load

    End Sub

    Public Event GetNewMortgageTerm(ByRef Term As String)


    Private Sub optWill1_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optWill1.ValueChanged
        'We want to show message every time when screen become visible
        If Not Me.Visible Then Exit Sub
        ' True means the applicant already has a will, so amending is advised; False leads to
        ' advice to make one. While the control is hidden, changes show no message.
        If value Then
            Me.MsgBoxAdviseAmendWill(1)
        Else
            Me.MsgBoxAdviseMakeWill(1)
        End If
    End Sub

    Private Sub optWill2_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optWill2.ValueChanged
        'We want to show message every time when screen become visible
        If Not Me.Visible Then Exit Sub
        If value Then
            Me.MsgBoxAdviseAmendWill(2)
        Else
            Me.MsgBoxAdviseMakeWill(2)
        End If
    End Sub

    Private Sub MsgBoxAdviseAmendWill(ByVal applicant As Integer)
        ' No message is shown when the client data is in ClientMode; the title names the
        ' applicant, e.g. "Applicant 2" for optWill2.
        If Not _objController.ClientData.ClientMode Then crmDBA.DataAccess.MsgBox("It is recommended that any existing will should be reviewed", MsgBoxStyle.Information, "Applicant " & applicant.ToString)
    End Sub

    Private Sub MsgBoxAdviseMakeWill(ByVal applicant As Integer)
        If Not _objController.ClientData.ClientMode Then crmDBA.DataAccess.MsgBox("It is recommended that a will is made", MsgBoxStyle.Information, "Applicant " & applicant.ToString)
    End Sub

    Public Sub ControlValidating()
        RaiseEvent FactFindControlValidating()
    End Sub

    Private Sub InsuranceNeeds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both helpers read ClientData, so they run only once a controller with client data is
        ' present.
        If _objController IsNot Nothing AndAlso _objController.ClientData IsNot Nothing Then
            SetUpIntegrationsButtons()
            Me.DisplayCorrectApplicantOptionsInList()
        End If
    End Sub

    Private Sub DisplayCorrectApplicantOptionsInList()
        ' The combos count as read-only if any one of the control, the client, or the current sale
        ' is read-only.
        Dim blnReadOnly As Boolean = Me.ReadOnly OrElse _
                                     _objController.ClientData.ClientReadOnly OrElse _
                                     _objController.ClientData.IsCurrentSaleReadOnly
        ' Joint cases let the user choose whom to protect unless read-only; single cases lock both
        ' combos to their first entry.
        If Me.Controller.ClientData.isJoint Then
            CriticalIllnessControl.cboProtectFor.Enabled = Not blnReadOnly
            LifeProtectionTerm.cboProtectFor.Enabled = Not blnReadOnly
        Else
            CriticalIllnessControl.cboProtectFor.Enabled = False
            LifeProtectionTerm.cboProtectFor.Enabled = False
            CriticalIllnessControl.cboProtectFor.SelectedIndex = 0
            LifeProtectionTerm.cboProtectFor.SelectedIndex = 0
        End If
    End Sub

    Public ReadOnly Property SelectedInsurancesDescription() As String
        Get
            Dim selectedInsurances As String = String.Empty
            Dim insuranceTab As TabPage
            For Each insuranceTab In tabControlIns.TabPages
                ' Tabs whose text starts with "Cover Required" are skipped; the rest are trimmed
                ' and joined with ", ", e.g. "Cover Required", "Life " and "PMI" give "Life, PMI".
                ' If no other tab exists, the result is an empty string.
                If Not insuranceTab.Text.StartsWith("Cover Required") Then
                    If selectedInsurances.Length > 0 Then selectedInsurances &= ", "
                    selectedInsurances &= insuranceTab.Text.Trim
                End If
            Next
            Return selectedInsurances
        End Get
    End Property

    Private Sub SetUpIntegrationsButtons()
        If Not crm.GlobalApp.User Is Nothing Then
            ' All four quote buttons take their label from the same user setting,
            ' "ButtonLabelTermLife", which falls back to "Quote".
            LifeProtectionTerm.BInsuranceQuote1.Text = crm.GlobalApp.User.GetValue("ButtonLabelTermLife", "Quote")
            LifeProtectionTerm.BInsuranceQuote2.Text = crm.GlobalApp.User.GetValue("ButtonLabelTermLife", "Quote")

            CriticalIllnessControl.ButtonQuote1.Text = crm.GlobalApp.User.GetValue("ButtonLabelTermLife", "Quote")
            CriticalIllnessControl.ButtonQuote2.Text = crm.GlobalApp.User.GetValue("ButtonLabelTermLife", "Quote")

            ' Visibility of each quote button depends on whether the InsuranceQuotations
            ' integration applies to this client's data.
            LifeProtectionTerm.BInsuranceQuote1.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible( _
                                                            Intergration.eIntegrationType.InsuranceQuotations, _objController.ClientData)
            LifeProtectionTerm.BInsuranceQuote2.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible( _
                                                            Intergration.eIntegrationType.InsuranceQuotations, _objController.ClientData)

            CriticalIllnessControl.ButtonQuote1.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible( _
                                                            Intergration.eIntegrationType.InsuranceQuotations, _objController.ClientData)
            CriticalIllnessControl.ButtonQuote2.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible( _
                                                            Intergration.eIntegrationType.InsuranceQuotations, _objController.ClientData)
        End If
    End Sub


#Region "Private medical insurance (PMI)"
    Private Sub optPMI1_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPMI1.ValueChanged
        ' The detail box is shown, enabled and made mandatory only when the option holds a value,
        ' whether yes or no. A blank option hides it and drops the mandatory status.
        Dim blnFieldValueIsSet As Boolean = Not optPMI1.GetValueString.Equals(String.Empty)
        Me.MedicalInsurance1TextBox.Visible = blnFieldValueIsSet
        Me.MedicalInsurance1TextBox.Enabled = blnFieldValueIsSet
        ' Applicant 1 fields are registered against pnlApp1Dock, and ValidateAll then re-checks
        ' every mandatory field so the indicators match the new state.
        Me.MandatoryExtender.SetMandatoryStatus(Me.MedicalInsurance1TextBox, Me.pnlApp1Dock, blnFieldValueIsSet)
        Me.MandatoryExtender.ValidateAll()
    End Sub

    Private Sub optPMI2_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPMI2.ValueChanged
        Dim blnFieldValueIsSet As Boolean = Not optPMI2.GetValueString.Equals(String.Empty)
        Me.MedicalInsurance2TextBox.Visible = blnFieldValueIsSet
        Me.MedicalInsurance2TextBox.Enabled = blnFieldValueIsSet
        ' Applicant 2 fields are registered against PanelJoint instead of pnlApp1Dock.
        Me.MandatoryExtender.SetMandatoryStatus(Me.MedicalInsurance2TextBox, Me.PanelJoint, blnFieldValueIsSet)
        Me.MandatoryExtender.ValidateAll()
    End Sub
#End Region

#Region "Critical Illness yes no button (CI)"
    Private Sub optCI1_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optCI1.ValueChanged
        ' Same rule as the PMI options: a non-empty value string shows, enables and requires the
        ' critical illness detail box for applicant 1.
        Dim blnFieldValueIsSet As Boolean = Not optCI1.GetValueString.Equals(String.Empty)
        Me.CriticalIllness1TextBox.Visible = blnFieldValueIsSet
        Me.CriticalIllness1TextBox.Enabled = blnFieldValueIsSet
        Me.MandatoryExtender.SetMandatoryStatus(Me.CriticalIllness1TextBox, Me.pnlApp1Dock, blnFieldValueIsSet)
        Me.MandatoryExtender.ValidateAll()
    End Sub

    Private Sub optCI2_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optCI2.ValueChanged
        ' Applicant 2 counterpart of optCI1, using PanelJoint for the mandatory status.
        Dim blnFieldValueIsSet As Boolean = Not optCI2.GetValueString.Equals(String.Empty)
        Me.CriticalIllness2TextBox.Visible = blnFieldValueIsSet
        Me.CriticalIllness2TextBox.Enabled = blnFieldValueIsSet
        Me.MandatoryExtender.SetMandatoryStatus(Me.CriticalIllness2TextBox, Me.PanelJoint, blnFieldValueIsSet)
        Me.MandatoryExtender.ValidateAll()
    End Sub
#End Region

End Class
End Namespace
