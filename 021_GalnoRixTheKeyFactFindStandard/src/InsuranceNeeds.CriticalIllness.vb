' A designer-built control for the critical illness section of an insurance needs form, which
' shows, hides, places and enables its group boxes and dependent inputs as the user picks options.
' The constructor wires combo box and yes/no option events to shared handlers. Each handler
' rebuilds a read-only flag from this control's own ReadOnly value and the controller's client
' data, so Controller must be set before those events fire. On load, the current sale's ID is
' passed to the material-facts options, and the quote buttons are shown only when the integration
' controller allows it.
Namespace Insurance
Public Class CriticalIllness

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler cboProtectFor.SelectedIndexChanged, AddressOf ProtectForComboBoxSelectedIndexChangedHandler
        ' Both basis combos share one handler because it recalculates the increase inputs for both
        ' applicant columns at once.
        AddHandler cboBasis1.SelectedIndexChanged, AddressOf BasisComboBoxSelectedIndexChangedHandler
        AddHandler cboBasis2.SelectedIndexChanged, AddressOf BasisComboBoxSelectedIndexChangedHandler

        ' Both yes/no options share one handler, which redraws the premium-increase inputs for
        ' both columns together.
        AddHandler optGura1.ValueChanged, AddressOf GuraOptionYesNoValueChangedHandler
        AddHandler optGura2.ValueChanged, AddressOf GuraOptionYesNoValueChangedHandler

    End Sub

    Private Sub ProtectForComboBoxSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Nothing changes until client data is available, so any earlier layout stays as it was.
        If Me.Controller.ClientData Is Nothing Then Return

        ' If any one of the three sources is True, every group box shown below is disabled.
        Dim bReadOnly As Boolean = Me.mReadOnly Or Me.Controller.ClientData.ClientReadOnly Or Me.Controller.ClientData.IsCurrentSaleReadOnly
        Dim strProtectFor As String = Me.cboProtectFor.Text
        ' Text outside the four cases leaves both boxes untouched. "Joint" reuses the Applicant 1
        ' box with another caption. A single box sits at x=325, and for "Both" the Applicant 2 box
        ' is placed beside it at x=520.
        Select Case strProtectFor
            Case "1st App"
                gbxApplicant2.Visible = False
                gbxApplicant2.Enabled = False

                gbxApplicant1.Location = New Point(325, 3)
                gbxApplicant1.Visible = True
                gbxApplicant1.Enabled = Not bReadOnly
                gbxApplicant1.Text = "Applicant 1"
            Case "2nd App"
                gbxApplicant1.Visible = False
                gbxApplicant1.Enabled = False

                gbxApplicant2.Location = New Point(325, 3)
                gbxApplicant2.Visible = True
                gbxApplicant2.Enabled = Not bReadOnly
                gbxApplicant2.Text = "Applicant 2"
            Case "Joint"
                gbxApplicant2.Visible = False
                gbxApplicant2.Enabled = False

                gbxApplicant1.Location = New Point(325, 3)
                gbxApplicant1.Visible = True
                gbxApplicant1.Enabled = Not bReadOnly
                gbxApplicant1.Text = "Joint Applicants"
            Case "Both"
                gbxApplicant1.Location = New Point(325, 3)
                gbxApplicant1.Visible = True
                gbxApplicant1.Enabled = Not bReadOnly
                gbxApplicant1.Text = "Applicant 1"

                gbxApplicant2.Location = New Point(520, 3)
                gbxApplicant2.Visible = True
                gbxApplicant2.Enabled = Not bReadOnly
                gbxApplicant2.Text = "Applicant 2"
        End Select
    End Sub

    Private Sub BasisComboBoxSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bReadOnly As Boolean = Me.mReadOnly Or Me.Controller.ClientData.ClientReadOnly Or Me.Controller.ClientData.IsCurrentSaleReadOnly

        ' The shared label shows when either column is "Increasing". For example, basis 1 set to
        ' anything else and basis 2 set to "Increasing" shows the label and only cboIncrease2.
        lblIncrease.Visible = ((Me.cboBasis1.Text = "Increasing") OrElse (Me.cboBasis2.Text = "Increasing"))
        lblIncrease.Enabled = ((Me.cboBasis1.Text = "Increasing") OrElse (Me.cboBasis2.Text = "Increasing"))
        ' Read-only can only turn the label's enabled state off, never on.
        If lblIncrease.Enabled Then lblIncrease.Enabled = Not bReadOnly

        cboIncrease1.Visible = Me.cboBasis1.Text = "Increasing"
        cboIncrease1.Enabled = (Me.cboBasis1.Text = "Increasing") And Not bReadOnly

        cboIncrease2.Visible = Me.cboBasis2.Text = "Increasing"
        cboIncrease2.Enabled = (Me.cboBasis2.Text = "Increasing") And Not bReadOnly
    End Sub

    Private Sub GuraOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)
        Dim bReadOnly As Boolean = Me.mReadOnly Or Me.Controller.ClientData.ClientReadOnly Or Me.Controller.ClientData.IsCurrentSaleReadOnly

        ' A premium-increase input counts only for an explicit No, meaning GetValue is False and
        ' GetState is not DBNull, so an unanswered option keeps it hidden.
        lblPremiumIncrease.Visible = ((Me.optGura1.GetValue = False And Me.optGura1.GetState IsNot DBNull.Value) OrElse _
                                (Me.optGura2.GetValue = False And Me.optGura2.GetState IsNot DBNull.Value))
        lblPremiumIncrease.Enabled = ((Me.optGura1.GetValue = False And Me.optGura1.GetState IsNot DBNull.Value) OrElse _
                                (Me.optGura2.GetValue = False And Me.optGura2.GetState IsNot DBNull.Value))

        If lblPremiumIncrease.Enabled Then lblPremiumIncrease.Enabled = Not bReadOnly

        Me.optPremiumIncrease1.Visible = (Me.optGura1.GetValue = False And Not (Me.optGura1.GetState Is DBNull.Value))
        ' Each column's input follows its own option, and it is enabled only when that answer is
        ' No and the form is editable.
        Me.optPremiumIncrease1.Enabled = (Not bReadOnly) And (Me.optGura1.GetValue = False And Not (Me.optGura1.GetState Is DBNull.Value))

        Me.optPremiumIncrease2.Visible = (Me.optGura2.GetValue = False And Not (Me.optGura2.GetState Is DBNull.Value))
        Me.optPremiumIncrease2.Enabled = (Not bReadOnly) And (Me.optGura2.GetValue = False And Not (Me.optGura2.GetState Is DBNull.Value))
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return Me.mReadOnly
        End Get
        Set(ByVal pblnValue As Boolean)
            Me.mReadOnly = pblnValue
            ' Setting the property also pushes the flag to the child controls through ScreenUtils,
            ' and the handlers later read the stored field when they rebuild their enabled states.
            crm.ScreenUtils.SetReadOnly(Me.mReadOnly, Me)
        End Set
    End Property
    Private mReadOnly As Boolean = False

    Private _objController As Insurance.IInsuranceNeedsController
    ''' <summary>
    ''' Supplies the ClientData that every handler and the Load routine read.
    ''' </summary>
    Public Property Controller() As Insurance.IInsuranceNeedsController
        Get
            Return Me._objController
        End Get
        Set(ByVal objValue As Insurance.IInsuranceNeedsController)
            Me._objController = objValue
        End Set
    End Property


    Private Sub CriticalIllness_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the controller or its client data is missing at load, the quote buttons keep their
        ' designer visibility and no sales ID is passed on.
        If Me.Controller IsNot Nothing AndAlso Me.Controller.ClientData IsNot Nothing Then

            optMoreMaterialFacts1.SalesInfoUID = Me.Controller.ClientData.CurrentSalesInfoUID
            optMoreMaterialFacts2.SalesInfoUID = Me.Controller.ClientData.CurrentSalesInfoUID

            ButtonQuote1.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.CRITICALILLNESS, Me.Controller.ClientData)
            ButtonQuote2.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.CRITICALILLNESS, Me.Controller.ClientData)
        End If
    End Sub

    Private Sub optExistCI_ValueChanged(ByVal sender As Object, ByVal bChangedValue As Boolean) Handles optExistCI.ValueChanged
        ' The reminder appears only when the option is visible and answered Yes, and only when
        ' ClientMode is False.
        If Me.optExistCI.Visible = True And Me.optExistCI.GetValue = True Then
            If Me.Controller.ClientData.ClientMode = False Then
                crmDBA.DataAccess.MsgBox("Remember to enter details of all existing policies in the Existing Plans tab of the Fact Find.", MsgBoxStyle.Information, "The Key")
            End If
        End If
    End Sub
End Class
End Namespace
