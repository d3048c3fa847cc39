' A user control that edits income-protection (IP) and ASU cover details stored as sales-related
' name/value pairs on a client record, and launches quote integrations from them. LoadData binds
' the client once and fills the controls, and SaveData writes them back; SaveData does nothing
' until LoadData has run. The checkbox handlers gate their group boxes through
' EnableDisableControls, which also takes in the control's own ReadOnly flag and the client and
' sale read-only state. The two quote buttons build integration requests from the current control
' values, with IP premium derived from the stored basic incomes.
Imports crmLinks

Public Class ASU

    Private m_ClientData As crmDBA.Client
    Private m_Loaded As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Raised from the checkbox handlers, so it also fires when LoadData ticks the box for a stored
    ''' "Yes".
    ''' </summary>
    Public Event IncomeProtectionRequired(ByVal bRequired As Boolean)
    Public Event ASURequired(ByVal bRequired As Boolean)

    Private mReadOnly As Boolean = False
    ''' <summary>
    ''' Besides calling ScreenUtils.SetReadOnly, the stored flag is read by EnableDisableControls,
    ''' so it also blocks later enabling of the groups when a checkbox changes.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value

            ScreenUtils.SetReadOnly(mReadOnly, Me, New Control() {btnNotes})
        End Set
    End Property

    Private _ShowIntegrationButtons As Boolean = True
    ''' <summary>
    ''' Read only in ASU_Load and LoadData, so it must be set before those run to affect the quote
    ''' buttons.
    ''' </summary>
    Public Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal value As Boolean)
            _ShowIntegrationButtons = value
        End Set
    End Property

    ''' <summary>
    ''' Only the first call takes effect: later calls return at once and keep the first client,
    ''' whose values SaveData later overwrites.
    ''' </summary>
    Public Sub LoadData(ByRef ClientData As crmDBA.Client)
        If m_Loaded Then Exit Sub
        m_ClientData = ClientData
        m_Loaded = True

        ' The box is only ever ticked here, never cleared. Ticking it raises CheckedChanged, which
        ' enables the IP group and raises IncomeProtectionRequired.
        If (m_ClientData.GetSalesRelatedValue("IPselected") = "Yes") Then
            chkIncomeProtReq.Checked = True
        End If
        cboIPfor.Text = m_ClientData.GetSalesRelatedValue("IPcoverFor")
        txtIPHowLong.Text = m_ClientData.GetSalesRelatedValue("IPHowLong")
        txtIPSource.Text = m_ClientData.GetSalesRelatedValue("IPSource")
        numIPPercReq.Text = m_ClientData.GetSalesRelatedValue("IPPercReq")
        numIPYears.Text = m_ClientData.GetSalesRelatedValue("IPyears")
        optIPrecIncome.SetValue(m_ClientData.GetSalesRelatedValue("IPRecIncome"))

        If (m_ClientData.GetSalesRelatedValue("ASUselected") = "Yes") Then
            chkASUreq.Checked = True
        End If
        cboASUtype.Text = m_ClientData.GetSalesRelatedValue("ASUtype")
        numASUbenefit.Text = m_ClientData.GetSalesRelatedValue("ASUbenefit")
        ' In the Pink version the frequency is neither loaded nor saved, so any stored ASUfeq value
        ' is left unchanged.
        If GlobalApp.User.UserSettings().GetCDversion() <> crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
            cboASUfeq.Text = m_ClientData.GetSalesRelatedValue("ASUfeq")
        End If
        numASUterm.Text = m_ClientData.GetSalesRelatedValue("ASUterm")
        numApp1Percent.Text = m_ClientData.GetSalesRelatedValue("ASUApp1Cover")
        numApp1Percent.Enabled = m_ClientData.isJoint

        ' The IP quote button is usable only when the property allows it and the integration
        ' controller reports the Protection integration visible for this client. ASU_Load applies
        ' the same test to visibility.
        ButtonIPQuote.Enabled = _ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.Protection, m_ClientData)

        If GlobalApp.User.UserSettings().GetCDversion() = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
            'Ascender (replace asg ASU) doesn't allow frequency, only annual
            Label6.Visible = False
            cboASUfeq.Visible = False
            cboASUfeq.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Selection flags are stored as "Yes" or an empty string, matching the "Yes" test in LoadData.
    ''' </summary>
    Public Sub SaveData()
        If Not m_Loaded Then Exit Sub
        If (chkIncomeProtReq.Checked) Then
            m_ClientData.SetSalesRelatedValue("IPselected", "Yes")
        Else
            m_ClientData.SetSalesRelatedValue("IPselected", "")
        End If
        m_ClientData.SetSalesRelatedValue("IPcoverFor", cboIPfor.Text)
        m_ClientData.SetSalesRelatedValue("IPHowLong", txtIPHowLong.Text)
        m_ClientData.SetSalesRelatedValue("IPSource", txtIPSource.Text)
        m_ClientData.SetSalesRelatedValue("IPyears", numIPYears.Text)
        m_ClientData.SetSalesRelatedValue("IPPercReq", numIPPercReq.Text)
        ' An unanswered option writes nothing, so a previously stored IPRecIncome value survives a
        ' save.
        If optIPrecIncome.GetValueString() <> "" Then
            m_ClientData.SetSalesRelatedValue("IPRecIncome", optIPrecIncome.GetValueString())
        End If

        If (chkASUreq.Checked) Then
            m_ClientData.SetSalesRelatedValue("ASUselected", "Yes")
        Else
            m_ClientData.SetSalesRelatedValue("ASUselected", "")
        End If
        m_ClientData.SetSalesRelatedValue("ASUtype", cboASUtype.Text)
        m_ClientData.SetSalesRelatedValue("ASUbenefit", numASUbenefit.Text)
        If GlobalApp.User.UserSettings().GetCDversion() <> crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
            m_ClientData.SetSalesRelatedValue("ASUfeq", cboASUfeq.Text)
        End If
        m_ClientData.SetSalesRelatedValue("ASUterm", numASUterm.Text)
        m_ClientData.SetSalesRelatedValue("ASUApp1Cover", numApp1Percent.Text)
    End Sub

    Private Sub optIPrecInocome_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optIPrecIncome.ValueChanged
        ' The income panel is shown and enabled only while the option reads true.
        PanelIncome.Visible = optIPrecIncome.GetValue
        EnableDisableControls(PanelIncome, optIPrecIncome.GetValue)
    End Sub

    Private Sub chkASUreq_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkASUreq.CheckedChanged
        EnableDisableControls(grpASU, chkASUreq.Checked)
        ' Reapplied after the container pass so that the joint-client rule, not the checkbox,
        ' decides this field's final state.
        numApp1Percent.Enabled = m_ClientData.isJoint

        RaiseEvent ASURequired(chkASUreq.Checked)

    End Sub

    Private Sub chkIncomeProtReq_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncomeProtReq.CheckedChanged
        EnableDisableControls(grpIncomeProt, chkIncomeProtReq.Checked)

        RaiseEvent IncomeProtectionRequired(chkIncomeProtReq.Checked)
    End Sub

    ''' <summary>
    ''' A request to enable is downgraded to disable when the control, client or current sale is
    ''' read-only, while a request to disable always applies. For example, with the box ticked but
    ''' the sale read-only, every child and the container end up disabled.
    ''' </summary>
    Private Sub EnableDisableControls(ByRef oContainer As Control, ByVal bEnabled As Boolean)
        Dim oControl As Control
        Dim bReadOnly As Boolean
        bReadOnly = mReadOnly Or _
                        m_ClientData.ClientReadOnly Or _
                        m_ClientData.IsCurrentSaleReadOnly()

        If bEnabled Then
            bEnabled = Not bReadOnly
        End If

        For Each oControl In oContainer.Controls
            oControl.Enabled = bEnabled
        Next
        oContainer.Enabled = bEnabled
        ' Whatever bEnabled was, cboIPfor follows only the joint and read-only state. For a joint
        ' client it is enabled unless read-only. For a single client it is disabled and reset to
        ' its first entry.
        If Not m_ClientData Is Nothing AndAlso m_ClientData.isJoint Then
            cboIPfor.Enabled = Not bReadOnly
        Else
            cboIPfor.Enabled = False
            cboIPfor.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotes.Click
        FormValidate.ShowNotes(m_ClientData, "ASU Note", "ASU/PHI Additional Notes", m_ClientData.CurrentSalesInfoUID)
    End Sub

    Private Sub ButtonQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQuote.Click
        ' GetClientInfoASU is evaluated here, so the request reflects the control values at the
        ' moment of the click.
        GlobalApp.ExecuteIntegration(m_ClientData, GetClientInfoASU, GalnoRix.Intergration.eIntegrationType.ASU)
    End Sub

    Private Sub ButtonIPQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIPQuote.Click
        GlobalApp.ExecuteIntegration(m_ClientData, GetClientInfoIP, GalnoRix.Intergration.eIntegrationType.Protection)
    End Sub


    ''' <summary>
    ''' The holder chosen in cboIPfor selects both which clients are created and the request holder.
    ''' The premium is a yearly percentage of that holder's salary.
    ''' </summary>
    Private Function GetClientInfoIP() As GalnoRix.Intergration.ClientInformation
        Dim cInfo As GalnoRix.Intergration.ClientInformation = New GalnoRix.Intergration.ClientInformation

        cInfo = Integrations.CreateClients(m_ClientData, _
                                            Integrations.GetHolder(cboIPfor.Text))

        With cInfo.InsuranceRequest
            .Holder = Integrations.GetHolder(cboIPfor.Text)
            If optIPrecIncome.GetValue() Then .IsGuaranteed = True
            .BenefitRate = Integrations.StringToEnumBenefitRate(numIPPercReq.Text)
            .BenefitAmount = numASUbenefit.GetDecimal
            .PremiumAmount = CalcPremiumPerYear(GetSalary(cboIPfor.Text), numIPPercReq.GetInteger())
            .BenefitBasis = GalnoRix.Intergration.eBenefitBasis.FixedAmount
            .BenefitRate = GalnoRix.Intergration.eBenefitRate.DoNotProvide
        End With
        Return cInfo
    End Function
    Private Function GetSalary(ByVal app As String) As Decimal
        ' Incomes come from the first row of the client table.
        Dim clntRow As crmDBA.ClientDataSet.ClientRow = m_ClientData.DB.Client.Rows(0)

        If clntRow Is Nothing Then Return 0
        ' Matches the exact cboIPfor texts. "Joint" sums both incomes but gives 0 if either is
        ' null, and any other text falls through to the Decimal default of 0.
        Select Case app
            Case "1st App"
                If clntRow.IsBasic_Income_1Null Then Return 0
                Return (clntRow.Basic_Income_1)
            Case "2nd App"
                If clntRow.IsBasic_Income_2Null Then Return 0
                Return (clntRow.Basic_Income_2)
            Case "Joint"
                If clntRow.IsBasic_Income_1Null Or clntRow.IsBasic_Income_2Null Then Return 0
                Return (clntRow.Basic_Income_1 + clntRow.Basic_Income_2)
        End Select
    End Function
    ''' <summary>
    ''' For example, an income of 30000 at 10 percent gives (30000 * 10) / 100 = 3000.
    ''' </summary>
    Private Function CalcPremiumPerYear(ByVal Income As Decimal, ByVal Percentage As Integer) As Decimal
        Return (Income * Percentage) / 100
    End Function


    Private Function GetClientInfoASU() As GalnoRix.Intergration.ClientInformation
        Dim cClientInfo As GalnoRix.Intergration.ClientInformation = New GalnoRix.Intergration.ClientInformation

        ' A positive first-applicant percentage selects joint clients and a Joint holder.
        ' Otherwise only the first client is created and the holder is None.
        If numApp1Percent.GetInteger > 0 Then
            cClientInfo = Integrations.CreateClients(m_ClientData, _
                                        GalnoRix.Intergration.eClientInfoHolderInfo.Joint)
        Else
            cClientInfo = Integrations.CreateClients(m_ClientData, _
                            GalnoRix.Intergration.eClientInfoHolderInfo.user1)
        End If

        With cClientInfo.InsuranceRequest
            If numApp1Percent.GetInteger > 0 Then
                .Holder = GalnoRix.Intergration.eClientInfoHolderInfo.Joint
            Else
                .Holder = GalnoRix.Intergration.eClientInfoHolderInfo.None
            End If

            .Term = numASUterm.GetInteger
            .BenefitRate = Integrations.StringToEnumBenefitRate(numIPPercReq.Text)
            .BenefitAmount = numASUbenefit.GetDecimal
            ' The benefit field supplies both the benefit amount and the monthly payment.
            .MonthlyPayment = numASUbenefit.GetDecimal
            .BenefitBasis = GalnoRix.Intergration.eBenefitBasis.FixedAmount
            .BenefitRate = GalnoRix.Intergration.eBenefitRate.DoNotProvide
            ' Both illness flags are true only when the type text is exactly "Acc & Sick". The
            ' case-sensitive comparison means any other spelling leaves them false.
            .isCriticalIllness = cboASUtype.Text.Equals("Acc & Sick")
            .IncludeTerminalIllness = cboASUtype.Text.Equals("Acc & Sick")
        End With

        Return cClientInfo
    End Function

    ''' <summary>
    ''' Button captions come from user values with built-in defaults. Visibility uses the same test
    ''' as LoadData's enabling, but each button checks its own integration type.
    ''' </summary>
    Private Sub ASU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not (GlobalApp.User Is Nothing) Then


            ButtonIPQuote.Text = GlobalApp.User.GetValue("ButtonLabelProtection", "Protection")
            ButtonQuote.Text = GlobalApp.User.GetValue("ButtonLabelASUMPPI", "MPPI/ASU")

            ButtonIPQuote.Visible = _ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.Protection, m_ClientData)
            ButtonQuote.Visible = _ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.ASU, m_ClientData)

        End If
    End Sub
End Class
