' Hosts the insurance-needs fact-find screen as a user control and passes most of its work to an
' insurance-needs controller, which the constructor picks from the user's CD version setting.
' LoadData has to run before the screen is useful: it copies the fact-find controller's
' integration-button flag to each child control, gives the client to the controller and to some
' child controls, then has the controller initialise, bind and post-process the screen. Field
' edits come in through BindField and go to the controller, and the controller's FieldChange
' events go back out as this control's own FieldChange. Each quote button saves the whole
' fact-find and then calls a standard integration routine with the client.
Imports crm.FactFindStandardIntegrationController
Imports crm.Controls.FactFindFieldPlacement

Namespace FactFindNew.Insurance
Partial Public Class InsuranceNeeds
    Inherits System.Windows.Forms.UserControl
    Implements IFieldBinding

    ''' <summary>
    ''' Signature of the FactFindControlValidating event that ControlValidating raises; it carries
    ''' no arguments.
    ''' </summary>
    Public Delegate Sub FactFindControlValidatingEventHandler()

    ''' <summary>
    ''' Backing field for ReadOnly; DisplayCorrectApplicantOptionsInList also reads it to lock the
    ''' applicant lists.
    ''' </summary>
    Private mReadOnly As Boolean = False

    Private Sub BuildingsContents_1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildingsContents_1.Load
    End Sub

    ''' <summary>
    ''' With no logged-in user no controller is created, so Controller stays Nothing and
    ''' InsuranceNeeds_Load skips its setup.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        MortgageAmount = 0

        ' Add any initialization after the InitializeComponent() call.
        If Not GlobalApp.User Is Nothing Then
            ' Each listed CD version gets a controller from the namespace of the same name; any
            ' other version falls back to the base InsuranceNeedsController.
            Select Case GlobalApp.User.UserSettings().GetCDversion
                Case crmDBA.SystemInfo.UserSettings.eCDversion.SELNOVAN
                    Controller = New SELNOVAN.InsuranceNeedsController(Me)
                Case crmDBA.SystemInfo.UserSettings.eCDversion.Pink
                    Controller = New Pink.InsuranceNeedsController(Me)
                Case crmDBA.SystemInfo.UserSettings.eCDversion.Sesame
                    Controller = New Sesame.InsuranceNeedsController(Me)
                Case crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor
                    Controller = New Lanvalor.InsuranceNeedsController(Me)
                Case Else
                    Controller = New InsuranceNeedsController(Me)
            End Select
        End If


    End Sub

    Public Property FactFindController() As IFactFindController
        Get
            Return _FactFindController
        End Get
        Set(ByVal value As IFactFindController)
            ' A Nothing value is ignored, so this property cannot clear a fact-find controller
            ' once it is set.
            If value Is Nothing Then Exit Property
            _FactFindController = value

        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get

        Set(ByVal value As Boolean)

            mReadOnly = value

            ' Pushes the read-only state down to the child controls through ScreenUtils on every
            ' set, even when the value is unchanged.
            ScreenUtils.SetReadOnly(mReadOnly, Me)

        End Set
    End Property

    Public Property Controller() As IInsuranceNeedsController
        Get
            Return _objController
        End Get

        Set(ByVal Value As IInsuranceNeedsController)
            ' A Nothing value is ignored, so the current controller and its event hookup are kept.
            If IsNothing(Value) Then Exit Property
            _objController = Value
            ' Only controllers that also implement IFieldBinding have their FieldChange forwarded
            ' to listeners of this control.
            If TypeOf _objController Is IFieldBinding Then
                AddHandler CType(_objController, IFieldBinding).FieldChange, AddressOf FieldChangeHandler
            End If
        End Set

    End Property


    Public Property MortgageAmount() As Long
        Get
            Return _lngMortgageAmount
        End Get
        Set(ByVal Value As Long)
            _lngMortgageAmount = Value
        End Set

    End Property
    ''' <summary>
    ''' Delegates to the controller on every read; nothing is cached here.
    ''' </summary>
    Public ReadOnly Property IsComplete() As Boolean
        Get
            Return Controller.IsComplete()
        End Get
    End Property

    ''' <summary>
    ''' Order matters: the client must reach the controller before InitilizeScreen, BindData and
    ''' BindDataCommon run, because they work from Controller.ClientData. FactFindController must be
    ''' set before this call, since each child's button flag is read from it.
    ''' </summary>
    Public Sub LoadData(ByVal pobjClientData As crmDBA.Client)
        Me.BuildingsContents_1.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.Asu1.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.Pmi1.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.Phi1.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.Asu2.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.LifeCover1.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.LifeTerm.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.CriticalIllness.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.IncomeProtection.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.PPI.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.BuildingsContents.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        Me.BuildingsContentsLanvalor.ShowIntegrationButtons = Me.FactFindController.ShowIntegrationButtons
        'Set our client classes
        Controller.ClientData = pobjClientData
        ' Only Pmi1, IncomeProtection and BuildingsContents get the client directly; any other
        ' child control that needs it must get it through the controller.
        Me.Pmi1.ClientData = pobjClientData
        'Setup our controls
        Me.IncomeProtection.ClientData = pobjClientData
        Me.BuildingsContents.ClientData = pobjClientData
        Controller.InitilizeScreen()
        'Bind our data
        Controller.BindData()
        'Run any post binding functions
        Controller.BindDataCommon()
    End Sub

    Public Sub SaveData()
        Controller.SaveData()
    End Sub

    ''' <summary>
    ''' Pass-through, so field bindings made on this control reach the controller with every
    ''' argument unchanged.
    ''' </summary>
    Public Overloads Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements IFieldBinding.BindField
        Controller.BindField(sender, pobjFieldBinding, pintApplicant, pobjValue, pobjValueType)
    End Sub


    ''' <summary>
    ''' Passes the controller's sender through as it is rather than substituting this control.
    ''' </summary>
    Private Sub FieldChangeHandler(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type)
        'Raise the fieldchange event
        RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)
    End Sub

    Private Sub tabControlIns_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabControlIns.SelectedIndexChanged
        'If there is no life cover in on the life tab then bring the term from the mortgage tab into the life tab

        'set the current controllers completeness status.
        Controller.IsComplete()
        ' Only the Sesame life tab triggers the term prefill.
        If tabControlIns.SelectedTab Is TabLifeSesame Then
            LifeTermDisplayed()
        End If
    End Sub


    ''' <summary>
    ''' ByRef lets a GetNewMortgageTerm handler write the term back into the caller's variable; if
    ''' it is left empty, no term is applied.
    ''' </summary>
    Public Delegate Sub GetNewMortgageTermEventHandler(ByRef Term As String)

    ''' <summary>
    ''' Fills blank term boxes on the life-term control with the mortgage term obtained through
    ''' GetNewMortgageTerm. Example: box 1 empty, box 2 holding 25, handler returns 30: box 1
    ''' becomes 30 and box 2 stays 25. The second box is filled only while the second applicant's
    ''' group box is visible.
    ''' </summary>
    Public Sub LifeTermDisplayed()
        Dim objController As Sesame.InsuranceNeedsController

        objController = Controller

        If objController Is Nothing Then Exit Sub

        With objController.LifeTermControl
            ' Or evaluates both sides; the event is raised only when at least one box is blank, so
            ' filled terms never trigger a lookup.
            If .numTermTerm1.Text.Trim = String.Empty Or .numTermTerm2.Text.Trim = String.Empty Then
                Dim strTerm As String
                strTerm = String.Empty
                RaiseEvent GetNewMortgageTerm(strTerm)
                If strTerm <> String.Empty Then
                    If .numTermTerm1.Text.Trim = String.Empty Then
                        .numTermTerm1.Text = strTerm
                    End If
                    If .gbxApplicant2.Visible Then
                        If .numTermTerm2.Text.Trim = String.Empty Then
                            .numTermTerm2.Text = strTerm
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lanvalor only; a hidden will option shows no message even when its value changes.
    ''' </summary>
    Private Sub optWill1_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optWill1.ValueChanged
        'EP-836 - Lanvalor to have dialogue box appear for wills
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            If optWill1.Visible() Then
                'EP-2172 - Yes = Amend; No = Make
                If value Then
                    MsgBoxAdviseAmendWill(1)
                Else
                    MsgBoxAdviseMakeWill(1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors optWill1_ValueChanged for the second applicant; the number becomes part of the
    ''' message title.
    ''' </summary>
    Private Sub optWill2_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optWill2.ValueChanged
        'EP-836 - Lanvalor to have dialogue box appear for wills
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            If optWill2.Visible() Then
                'EP-2172 - Yes = Amend; No = Make
                If value Then
                    MsgBoxAdviseAmendWill(2)
                Else
                    MsgBoxAdviseMakeWill(2)
                End If
            End If
        End If
    End Sub

    'EP-836 - Lanvalor to have dialogue box appear for wills
    Private Sub MsgBoxAdviseAmendWill(ByVal applicant As Integer)
        ' No prompt is shown while the client data is in ClientMode.
        If Controller.ClientData.ClientMode Then Exit Sub

        crmDBA.DataAccess.MsgBox("Please advise your client that they should amend their existing will", MsgBoxStyle.Information, "Applicant " & applicant.ToString)

    End Sub

    Private Sub MsgBoxAdviseMakeWill(ByVal applicant As Integer)
        ' Same ClientMode check as MsgBoxAdviseAmendWill.
        If Controller.ClientData.ClientMode Then Exit Sub

        crmDBA.DataAccess.MsgBox("Please advise your client that we recommend they make a will", MsgBoxStyle.Information, "Applicant " & applicant.ToString)

    End Sub

    ''' <summary>
    ''' Lets the host notify FactFindControlValidating listeners; this control does no checking of
    ''' its own.
    ''' </summary>
    Public Sub ControlValidating()
        RaiseEvent FactFindControlValidating()
    End Sub


    Private Sub InsuranceNeeds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup needs client data, so a load that happens before LoadData does nothing here.
        If Not Controller Is Nothing AndAlso Not Controller.ClientData Is Nothing Then
            'Initialise quote buttons
            SetUpIntegrationsButtons()
            'the user can't unselect their checkbox if the client data is set to view/amend only...
            DisplayCorrectApplicantOptionsInList()
        End If
    End Sub

    Private Sub DisplayCorrectApplicantOptionsInList()
        Dim bolDisableApplicantSelection As Boolean

        ' Selection is locked when this control, the client or the current sale is read-only.
        bolDisableApplicantSelection = Me.mReadOnly Or Controller.ClientData.ClientReadOnly Or Controller.ClientData.IsCurrentSaleReadOnly

        'Disable applicant list for life and CIC covers if single applicant
        If Controller.ClientData.isJoint Then
            Me.CICcover.cboProtectFor.Enabled = Not bolDisableApplicantSelection
            Me.LifeCover1.cboProtectFor.Enabled = Not bolDisableApplicantSelection
            Me.IncomeProtection.cboProtectFor.Enabled = Not bolDisableApplicantSelection
        Else
            ' With a single applicant the lists are locked and forced to their first entry
            ' whatever the read-only state. Example: a joint client that is not read-only gets all
            ' three lists enabled; a single client gets them disabled at index 0.
            Me.CICcover.cboProtectFor.Enabled = False
            Me.LifeCover1.cboProtectFor.Enabled = False
            Me.IncomeProtection.cboProtectFor.Enabled = False
            Me.CICcover.cboProtectFor.SelectedIndex = 0
            Me.LifeCover1.cboProtectFor.SelectedIndex = 0
            Me.IncomeProtection.cboProtectFor.SelectedIndex = 0


        End If
    End Sub

    ''' <summary>
    ''' Joins the trimmed titles of the tabs currently in the tab control with commas, skipping
    ''' titles that start with "Cover Required". Example: tabs "Cover Required", "Life " and "CIC"
    ''' give "Life, CIC".
    ''' </summary>
    Public ReadOnly Property SelectedInsurancesDescription() As String
        Get
            Dim strInsurance As String = String.Empty

            For Each tp As TabPage In Me.tabControlIns.TabPages
                If Not tp.Text.StartsWith("Cover Required") Then
                    If strInsurance.Length > 0 Then
                        strInsurance &= ", "
                    End If
                    strInsurance &= tp.Text.Trim
                End If
            Next
            Return strInsurance
        End Get
    End Property

    Private Sub SetUpIntegrationsButtons()
        Dim bolVisible As Boolean
        Dim myclient As crmDBA.Client

        If Not GlobalApp.User Is Nothing Then

            ' Labels come from user values, with "Quote" as the default.
            Me.ButtonLifeQuote.Text = GlobalApp.User.GetValue("ButtonLabelTermLife", "Quote")
            Me.ButtonCriticalIllnessQuote.Text = GlobalApp.User.GetValue("ButtonLabelTermLife", "Quote")
            Me.ButtonIncomeProtectionQuote.Text = GlobalApp.User.GetValue("ButtonLabelIncomeProtection", "Quote")

            ' The buttons show only when the fact-find controller allows integration buttons and
            ' the life-insurance integration is visible for this client.
            If Me.FactFindController Is Nothing Then
                bolVisible = False
            Else
                bolVisible = Me.FactFindController.ShowIntegrationButtons
            End If

            myclient = Controller.ClientData
            bolVisible = bolVisible And IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.LifeInsurance, myclient)
            Me.ButtonLifeQuote.Visible = bolVisible AndAlso IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.LifeInsurance, Controller.ClientData)
            Me.ButtonCriticalIllnessQuote.Visible = bolVisible AndAlso IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.LifeInsurance, Controller.ClientData)

            'For the moment turn off the income protection button
            Me.ButtonIncomeProtectionQuote.Visible = False

        End If
    End Sub

    Private Sub BLifeQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLifeQuote.Click
        Dim slCICtab As TabPage = Me.TabCIC

        ' Blocks the quote, before anything is saved, when combined critical illness is set to Yes
        ' but the CIC tab is not in the tab control.
        If (Me.CombineCIOptionYesNo.GetValue() And (Not tabControlIns.TabPages.Contains(slCICtab))) Then
            MessageBox.Show("Invalid value specified for 'Combine critical illness cover'." & vbNewLine & _
                            "Since critical illness is not required, the value needs to be set to 'No'" & vbNewLine & _
                            "Please change the value and try again!", _
                            ButtonLifeQuote.Text.Replace("&&", "&"), _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        ' The button stays disabled while saving and quoting so that repeat clicks are blocked.
        ButtonLifeQuote.Enabled = False
        ' Saves the whole fact-find first through the field itself, so FactFindController must
        ' already be set.
        _FactFindController.SaveData()
        LifeInsurance(Controller.ClientData)
        ButtonLifeQuote.Enabled = True

    End Sub

    ''' <summary>
    ''' Same save-then-quote sequence as the life button, but with no combine check.
    ''' </summary>
    Private Sub ButtonCriticalIllnessQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCriticalIllnessQuote.Click
        ButtonCriticalIllnessQuote.Enabled = False
        _FactFindController.SaveData()
        FactFindStandardIntegrationController.CriticalIllness(Controller.ClientData)
        ButtonCriticalIllnessQuote.Enabled = True
    End Sub

    ''' <summary>
    ''' Handler stays wired, although SetUpIntegrationsButtons always hides this button.
    ''' </summary>
    Private Sub ButtonPHIQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIncomeProtectionQuote.Click
        ButtonIncomeProtectionQuote.Enabled = False
        _FactFindController.SaveData()
        FactFindStandardIntegrationController.IncomeProtection(Controller.ClientData)
        ButtonIncomeProtectionQuote.Enabled = True
    End Sub

End Class
End Namespace
