' Partial class for an insurance-needs screen section that shows or hides applicant group boxes
' and income fields as the user answers. A "protect for" combo box decides which applicant boxes
' appear and where. Two yes/no work-income options decide which income fields appear. Both
' handlers read the read-only flags from Controller.ClientData and finish by asking the controller
' to re-run validation, so Controller must be assigned before either event fires. Load adjusts a
' label, passes the current sale id to two child options and sets whether the quote buttons show.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports crm.FactFindNew.Insurance.ClientControls


Namespace FactFindNew.Insurance.Sesame

    Partial Public Class PPI

#Region "region Public API"

#Region "Property 'Controller'"
        ''' <summary>
        ''' Supplies the client data (read-only flags, current sale id) and the validation trigger.
        ''' Nothing here checks it for Nothing, so it must be set before the combo, the income
        ''' options or Load can fire.
        ''' </summary>
        Public Property Controller() As IInsuranceNeedsController
            Get
                Return _objController
            End Get
            Set(ByVal value As IInsuranceNeedsController)
                _objController = value
            End Set
        End Property
        Dim _objController As IInsuranceNeedsController

#End Region

#Region "Property 'ShowIntegrationButtons'"
        Public Property ShowIntegrationButtons() As Boolean
            Get
                Return _ShowIntegrationButtons
            End Get
            Set(ByVal value As Boolean)
                _ShowIntegrationButtons = value
            End Set
        End Property
        ''' <summary>
        ''' Defaults to True. It is only read in Load, so changing it after the control has loaded
        ''' does not change the quote buttons.
        ''' </summary>
        Dim _ShowIntegrationButtons As Boolean = True

#End Region

#End Region
        ''' <summary>
        ''' Backing field for the ReadOnly property. The event handlers never read it; they take
        ''' their read-only state from the client data flags.
        ''' </summary>
        Dim mReadOnly As Boolean = False

#Region "Constructor"
        Public Sub New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

            _GroupBox1Position = gbxApplicant1.Location
            ' Captured after InitializeComponent, so these are the designer locations. The handler
            ' moves boxes between these two slots, so they must stay fixed.
            _GroupBox2Position = gbxApplicant2.Location
            ' Wired by AddHandler rather than Handles, and only after the positions above are
            ' stored, because the handler depends on them.
            AddHandler cboProtectFor.SelectedIndexChanged, AddressOf ProtectForComboBoxSelectedIndexChangedHandler
            AddHandler optWorkIncome1.ValueChanged, AddressOf WorkIncomeOptionYesNoValueChangedHandler
            AddHandler optWorkIncome2.ValueChanged, AddressOf WorkIncomeOptionYesNoValueChangedHandler

        End Sub

        Private ReadOnly _GroupBox1Position As Point
        Private ReadOnly _GroupBox2Position As Point


        Private Sub ProtectForComboBoxSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As EventArgs)

            ' True if either the client record or the current sale is locked. Or evaluates both
            ' sides, so ClientData must not be Nothing here.
            Dim inReadOnlyState As Boolean = Controller.ClientData.ClientReadOnly Or Controller.ClientData.IsCurrentSaleReadOnly
            ' The applicant 1 percentage field and its label appear only for "Joint". They are
            ' enabled only when the section is also not read-only.
            numApp1Percent.Visible = Me.cboProtectFor.Text = "Joint"
            numApp1Percent.Enabled = Me.cboProtectFor.Text = "Joint" And Not inReadOnlyState
            lblApp1Percent.Visible = Me.cboProtectFor.Text = "Joint"
            lblApp1Percent.Enabled = Me.cboProtectFor.Text = "Joint" And Not inReadOnlyState

            ' The match is on exact display text. Any other text leaves both boxes as they were,
            ' though the percent field is still hidden and validation still raised.
            Select Case Me.cboProtectFor.Text

                Case "1st App"
                    gbxApplicant2.Visible = False
                    gbxApplicant2.Enabled = False

                    gbxApplicant1.Location = _GroupBox1Position
                    gbxApplicant1.Visible = True
                    gbxApplicant1.Enabled = Not (inReadOnlyState)
                    gbxApplicant1.Text = "Applicant 1"

                Case "2nd App"
                    gbxApplicant1.Visible = False
                    gbxApplicant1.Enabled = False

                    ' The second applicant's box takes the first slot so that no gap is left above
                    ' it when it is shown alone.
                    gbxApplicant2.Location = _GroupBox1Position
                    gbxApplicant2.Visible = True
                    gbxApplicant2.Enabled = Not (inReadOnlyState)
                    gbxApplicant2.Text = "Applicant 2"

                ' "Joint" reuses the applicant 1 box under a combined caption and hides the second
                ' box.
                Case "Joint"
                    gbxApplicant2.Visible = False
                    gbxApplicant2.Enabled = False

                    gbxApplicant1.Location = _GroupBox1Position
                    gbxApplicant1.Visible = True
                    gbxApplicant1.Enabled = Not (inReadOnlyState)
                    gbxApplicant1.Text = "Joint Applicants"

                Case "Both"
                    ' "Both" must put each box back in its own slot, because an earlier "2nd App"
                    ' choice may have moved box 2 into slot 1.
                    gbxApplicant1.Location = _GroupBox1Position
                    gbxApplicant1.Visible = True
                    gbxApplicant1.Enabled = Not (inReadOnlyState)
                    gbxApplicant1.Text = "Applicant 1"

                    gbxApplicant2.Location = _GroupBox2Position
                    gbxApplicant2.Visible = True
                    gbxApplicant2.Enabled = Not (inReadOnlyState)
                    gbxApplicant2.Text = "Applicant 2"
            End Select
            ' Raised after every selection, including unmatched text, so the host validates
            ' against the new layout.
            Me.Controller.FactFindControlRaiseValidating()

        End Sub

        ''' <summary>
        ''' The passed value is ignored; the state is recomputed from both options each time. An
        ''' option counts as "yes" only when GetValue is True and GetState is not DBNull, so an
        ''' unanswered option counts as "no".
        ''' </summary>
        Private Sub WorkIncomeOptionYesNoValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

            Dim inReadOnlyState As Boolean = Controller.ClientData.ClientReadOnly Or Controller.ClientData.IsCurrentSaleReadOnly
            ' Work Income 1
            lblIncome.Visible = ((optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value)) OrElse (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value)))
            ' Enabled starts equal to Visible and is then lowered by the read-only check on the
            ' next line. For example, option 1 "yes" with a locked sale gives a visible but
            ' disabled label.
            lblIncome.Enabled = ((optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value)) OrElse (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value)))
            ' Only ever turns Enabled off; a hidden control stays disabled whatever the read-only
            ' state.
            If (lblIncome.Enabled) Then lblIncome.Enabled = Not (inReadOnlyState)
            ' The shared heading labels show when either applicant answered "yes".
            lblIncomeLength.Visible = ((optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value)) OrElse (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value)))
            lblIncomeLength.Enabled = ((optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value)) OrElse (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value)))
            If (lblIncomeLength.Enabled) Then lblIncomeLength.Enabled = Not (inReadOnlyState)
            lblIncomeSource.Visible = ((optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value)) OrElse (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value)))
            lblIncomeSource.Enabled = ((optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value)) OrElse (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value)))
            If (lblIncomeSource.Enabled) Then lblIncomeSource.Enabled = Not (inReadOnlyState)

            ' applicant 1
            numIncome1.Visible = (optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value))
            ' The applicant 1 fields depend on option 1 alone, and the applicant 2 fields below on
            ' option 2 alone.
            numIncome1.Enabled = (optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value))
            If (numIncome1.Enabled) Then numIncome1.Enabled = Not (inReadOnlyState)
            numIncomeLength1.Visible = (optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value))
            numIncomeLength1.Enabled = (optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value))
            If (numIncomeLength1.Enabled) Then numIncomeLength1.Enabled = Not (inReadOnlyState)
            lblMonths1.Visible = (optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value))
            lblMonths1.Enabled = (optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value))
            If (lblMonths1.Enabled) Then lblMonths1.Enabled = Not (inReadOnlyState)
            txtIncomeSource1.Visible = (optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value))
            txtIncomeSource1.Enabled = (optWorkIncome1.GetValue And (Not optWorkIncome1.GetState Is System.DBNull.Value))
            If (txtIncomeSource1.Enabled) Then txtIncomeSource1.Enabled = Not (inReadOnlyState)

            ' applicant 2

            numIncome2.Visible = (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value))
            numIncome2.Enabled = (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value))
            If (numIncome2.Enabled) Then numIncome2.Enabled = Not (inReadOnlyState)
            numIncomeLength2.Visible = (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value))
            numIncomeLength2.Enabled = (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value))
            If (numIncomeLength2.Enabled) Then numIncomeLength2.Enabled = Not (inReadOnlyState)
            lblMonths2.Visible = (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value))
            lblMonths2.Enabled = (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value))
            If (lblMonths2.Enabled) Then lblMonths2.Enabled = Not (inReadOnlyState)
            txtIncomeSource2.Visible = (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value))
            txtIncomeSource2.Enabled = (optWorkIncome2.GetValue And (Not optWorkIncome2.GetState Is System.DBNull.Value))
            If (txtIncomeSource2.Enabled) Then txtIncomeSource2.Enabled = Not (inReadOnlyState)

            ' Re-validates after every income answer, so required-field checks see the current
            ' visibility.
            Me.Controller.FactFindControlRaiseValidating()

        End Sub

        Private Sub optExistingASU_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optExistingASU.ValueChanged
            ' The reminder appears only when the option is on screen and answered "yes". A "no" or
            ' a hidden option shows nothing.
            If (optExistingASU.Visible AndAlso optExistingASU.GetValue) Then
                crmDBA.DataAccess.MsgBox("Please remember to enter details of all existing policies in the Existing Plans tab of the Fact Find.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "The Key")
            End If

        End Sub

        <DefaultValue(False)> _
        Public Property [ReadOnly]() As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal Value As Boolean)
                mReadOnly = Value
                ' The setter also pushes the flag to the child controls through ScreenUtils. The
                ' getter only returns the stored value.
                crm.ScreenUtils.SetReadOnly(mReadOnly, Me)
            End Set
        End Property

        Private Sub PPI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

            ' With no logged-in user, all of Load is skipped, including the quote-button setup, so
            ' the buttons keep their designer visibility.
            If GlobalApp.User Is Nothing Then
                Exit Sub
            End If

            ' Only the label caption changes for this CD version; the field's behaviour stays the
            ' same.
            If (GlobalApp.User.UserSettings().GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor) Then
                Label8.Text = "What level of benefit is required %"
            End If

            ' The sale id is handed to both material-facts options only when client data exists.
            ' Otherwise they keep their previous value.
            If Controller.ClientData IsNot Nothing Then
                optMoreMaterialFacts1.SalesInfoUID = Controller.ClientData.CurrentSalesInfoUID
                optMoreMaterialFacts2.SalesInfoUID = Controller.ClientData.CurrentSalesInfoUID
            End If

            ' Hide quote button if not configured
            ButtonQuote1.Visible = ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.Sesame, Controller.ClientData)
            ' Both buttons use the same test. And does not short-circuit, so the integration check
            ' runs even when ShowIntegrationButtons is False. ClientData is passed as is, even if
            ' it is Nothing.
            ButtonQuote2.Visible = ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.Sesame, Controller.ClientData)

        End Sub

#End Region


    End Class
End Namespace
