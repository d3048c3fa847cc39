' The Life & Term Cover page of the Standard fact find: a user control that shows, hides and
' enables its per-applicant controls as the user's answers change. Read-only state and client data
' come through the IInsuranceNeedsController the host assigns to Controller. The wired change
' handlers read Controller.InsuranceNeeds and Controller.ClientData without checking for Nothing,
' so the host must set Controller before any of those selections change; only the Load handler
' guards against a missing controller. CheckCI carries the protect-for combo's text to listeners
' whenever that layout changes or RaiseCheckCIEvent is called.
Imports GalnoRix.Intergration

Namespace Insurance

''' <summary>
''' User control for New Fact Find - Life & Term Cover. The Standard fact find's version of
''' crmFactFind's Sesame LifeTerm: the same page, driven by this fact find's insurance controller.
''' </summary>
''' <remarks></remarks>
Public Class LifeTerm
    Inherits UserControl

    ''' <summary>
    ''' Define event to indicate that user is changing 
    ''' who the protection is for.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event CheckCI(ByVal Applicant As String)

    ''' <summary>
    ''' Allow for Icon Integration buttons to be visible or invisible
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Property ShowIntegrationButtons() As Boolean = True

    ''' <summary>
    ''' The handlers are attached after InitializeComponent, so any initial values the designer code
    ''' sets do not fire them while Controller is still Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        AddHandler Me.cboProtectFor.SelectedIndexChanged, AddressOf Me.ProtectForComboBoxSelectedIndexChangedHandler
        ' Both basis combos share one handler because it recomputes the increase controls for both
        ' applicants on every change.
        AddHandler Me.cboBasis1.SelectedIndexChanged, AddressOf Me.BasisComboBoxSelectedIndexChangedHandler
        AddHandler Me.cboBasis2.SelectedIndexChanged, AddressOf Me.BasisComboBoxSelectedIndexChangedHandler
        ' Both Gura options share one handler, which recomputes the premium increase controls for
        ' both applicants.
        AddHandler Me.optGura1.ValueChanged, AddressOf Me.GuraOptionYesNoValueChangedHandler
        AddHandler Me.optGura2.ValueChanged, AddressOf Me.GuraOptionYesNoValueChangedHandler
    End Sub

    Private _objController As IInsuranceNeedsController
    Public Property Controller() As IInsuranceNeedsController
        Get
            Return _objController
        End Get
        Set(ByVal Value As IInsuranceNeedsController)
            _objController = Value
        End Set
    End Property

    ''' <summary>
    ''' Arranges the applicant group boxes by the combo's text. A single-applicant choice moves its
    ''' box to x=329 and hides the other. "Joint" reuses the applicant 1 box, relabelled "Joint
    ''' Applicants". "Both" shows box 1 at 329 and box 2 at 533. Any other text leaves the layout as
    ''' it was but still raises CheckCI.
    ''' </summary>
    Private Sub ProtectForComboBoxSelectedIndexChangedHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Or does not short-circuit, so all three read-only sources are always evaluated. If any
        ' one is True, the boxes are shown but disabled.
        Dim blnReadOnly As Boolean = (Me.Controller.InsuranceNeeds.ReadOnly Or Me.Controller.ClientData.ClientReadOnly Or Me.Controller.ClientData.IsCurrentSaleReadOnly())
        Select Case Me.cboProtectFor.Text
            Case "1st App"
                Me.gbxApplicant2.Visible = False
                Me.gbxApplicant2.Enabled = False
                Me.gbxApplicant1.Location = New System.Drawing.Point(329, 3)
                Me.gbxApplicant1.Visible = True
                Me.gbxApplicant1.Enabled = (Not blnReadOnly)
                Me.gbxApplicant1.Text = "Applicant 1"
            Case "2nd App"
                Me.gbxApplicant1.Visible = False
                Me.gbxApplicant1.Enabled = False
                Me.gbxApplicant2.Location = New System.Drawing.Point(329, 3)
                Me.gbxApplicant2.Visible = True
                Me.gbxApplicant2.Enabled = (Not blnReadOnly)
                Me.gbxApplicant2.Text = "Applicant 2"
            Case "Joint"
                Me.gbxApplicant2.Visible = False
                Me.gbxApplicant2.Enabled = False
                Me.gbxApplicant1.Location = New System.Drawing.Point(329, 3)
                Me.gbxApplicant1.Visible = True
                Me.gbxApplicant1.Enabled = (Not blnReadOnly)
                Me.gbxApplicant1.Text = "Joint Applicants"
            Case "Both"
                Me.gbxApplicant1.Location = New System.Drawing.Point(329, 3)
                Me.gbxApplicant1.Visible = True
                Me.gbxApplicant1.Enabled = (Not blnReadOnly)
                Me.gbxApplicant1.Text = "Applicant 1"
                Me.gbxApplicant2.Location = New System.Drawing.Point(533, 3)
                Me.gbxApplicant2.Visible = True
                Me.gbxApplicant2.Enabled = (Not blnReadOnly)
                Me.gbxApplicant2.Text = "Applicant 2"
        End Select
        RaiseEvent CheckCI(cboProtectFor.Text)
    End Sub

    Private Sub BasisComboBoxSelectedIndexChangedHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim blnReadOnly As Boolean = (Me.Controller.InsuranceNeeds.ReadOnly Or Me.Controller.ClientData.ClientReadOnly Or Me.Controller.ClientData.IsCurrentSaleReadOnly())
        ' Example: cboBasis1 "Level", cboBasis2 "Increasing", not read-only. The label is visible
        ' and enabled, cboIncrease1 is hidden, and cboIncrease2 is visible and enabled. When
        ' read-only, the same controls are visible but disabled.
        Me.lblIncrease.Visible = (Me.cboBasis1.Text = "Increasing" OrElse Me.cboBasis2.Text = "Increasing")
        Me.lblIncrease.Enabled = (Me.cboBasis1.Text = "Increasing" OrElse Me.cboBasis2.Text = "Increasing")
        If Me.lblIncrease.Enabled Then
            Me.lblIncrease.Enabled = (Not blnReadOnly)
        End If

        Me.cboIncrease1.Visible = (Me.cboBasis1.Text = "Increasing")
        Me.cboIncrease1.Enabled = (Me.cboBasis1.Text = "Increasing" And (Not blnReadOnly))
        Me.cboIncrease2.Visible = (Me.cboBasis2.Text = "Increasing")
        Me.cboIncrease2.Enabled = (Me.cboBasis2.Text = "Increasing" And (Not blnReadOnly))
    End Sub

    Private Sub GuraOptionYesNoValueChangedHandler(ByVal sender As System.Object, ByVal pblnValue As Boolean)
        Dim blnReadOnly As Boolean = (Me.Controller.InsuranceNeeds.ReadOnly Or Me.Controller.ClientData.ClientReadOnly Or Me.Controller.ClientData.IsCurrentSaleReadOnly())
        ' The premium increase controls appear when a Gura option is answered No, meaning GetValue
        ' is False and its state is not DBNull. An unanswered option has DBNull state, so it shows
        ' nothing even though GetValue is False.
        Me.lblPremiumIncrease.Visible = (Not optGura1.GetValue() And Not optGura1.GetState Is System.DBNull.Value) OrElse (Not optGura2.GetValue() And Not optGura2.GetState Is System.DBNull.Value)
        Me.lblPremiumIncrease.Enabled = (Not optGura1.GetValue() And Not optGura1.GetState Is System.DBNull.Value) OrElse (Not optGura2.GetValue() And Not optGura2.GetState Is System.DBNull.Value)
        If Me.lblPremiumIncrease.Enabled Then
            Me.lblPremiumIncrease.Enabled = (Not blnReadOnly)
        End If

        Me.optPremiumIncrease1.Visible = (Not optGura1.GetValue() And Not optGura1.GetState Is System.DBNull.Value)
        Me.optPremiumIncrease1.Enabled = (Not optGura1.GetValue() And Not optGura1.GetState Is System.DBNull.Value)
        If Me.optPremiumIncrease1.Enabled Then
            Me.optPremiumIncrease1.Enabled = (Not blnReadOnly)
        End If

        Me.optPremiumIncrease2.Visible = (Not optGura2.GetValue() And Not optGura2.GetState Is System.DBNull.Value)
        Me.optPremiumIncrease2.Enabled = (Not optGura2.GetValue() And Not optGura2.GetState Is System.DBNull.Value)
        If Me.optPremiumIncrease2.Enabled Then
            Me.optPremiumIncrease2.Enabled = (Not blnReadOnly)
        End If
    End Sub

    ''' <summary>
    ''' If the user has selected that they do have existing LF & PH 
    ''' plans then a message will appear reminding them to enter details 
    ''' on the Existing Plans tab.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="bChangedValue"></param>
    ''' <remarks></remarks>
    Private Sub optExistLife_ValueChanged(ByVal sender As Object, ByVal bChangedValue As Boolean) Handles optExistLife.ValueChanged
        ' The reminder appears only under the Lanvalor CD version, when the option is visible and
        ' answered yes, and only when ClientData.ClientMode is False.
        If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then
            If Me.optExistLife.Visible And Me.optExistLife.GetValue = True Then
                If Controller.ClientData.ClientMode = False Then
                    crmDBA.DataAccess.MsgBox("Remember to enter details of all existing policies in the Existing Plans tab of the Fact Find.", MsgBoxStyle.Information, "The Key")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The stored flag goes to ScreenUtils.SetReadOnly for this control. The change handlers do not
    ''' read this property; they work out read-only state from the controller.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ScreenUtils.SetReadOnly(mReadOnly, Me)
        End Set
    End Property
    Private mReadOnly As Boolean = False

    Private Sub LifeTerm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without a controller or client data, the sales UIDs and the quote buttons' visibility
        ' keep their designer values.
        If Controller Is Nothing OrElse Controller.ClientData Is Nothing Then Exit Sub

        optMoreMaterialFacts1.SalesInfoUID = Controller.ClientData.CurrentSalesInfoUID
        optMoreMaterialFacts2.SalesInfoUID = Controller.ClientData.CurrentSalesInfoUID

        ' And does not short-circuit, so IsIntegrationControlVisible runs even when
        ' ShowIntegrationButtons is False. A button is shown only when both are True.
        BInsuranceQuote1.Visible = (ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.Meerkat, Controller.ClientData))
        BInsuranceQuote2.Visible = (ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.Meerkat, Controller.ClientData))
    End Sub

    ''' <summary>
    ''' Lets the host raise CheckCI again for the current selection without the combo changing, for
    ''' example after it binds saved data.
    ''' </summary>
    Friend Sub RaiseCheckCIEvent()
        RaiseEvent CheckCI(cboProtectFor.Text)
    End Sub

End Class
End Namespace
