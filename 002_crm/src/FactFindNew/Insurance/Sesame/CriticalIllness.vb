' Drives a critical-illness insurance entry control in which the visibility and enabled state of
' applicant group boxes and per-applicant inputs follow the choices made in combo boxes and yes/no
' options. The constructor wires one shared handler per kind of input, and each handler recomputes
' every dependent control from the current values rather than only the sender's. Every handler,
' and the Load event, read Controller.ClientData, so Controller must be assigned before any
' selection changes. A single read-only result, built from the control's own flag, the client flag
' and the current sale flag, keeps inputs disabled while any of those is set.
Imports GalnoRix.Intergration
Namespace FactFindNew.Insurance.Sesame
Public Class CriticalIllness

#Region " Construction "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        AddHandler cboProtectFor.SelectedIndexChanged, AddressOf ProtectForComboBoxSelectedIndexChangedHandler
        ' Both basis combos share one handler, which re-evaluates both applicants each time, so it
        ' does not matter which combo changed.
        AddHandler cboBasis1.SelectedIndexChanged, AddressOf BasisComboBoxSelectedIndexChangedHandler
        AddHandler cboBasis2.SelectedIndexChanged, AddressOf BasisComboBoxSelectedIndexChangedHandler
        ' Both guarantee options share one handler for the same reason: every dependent control is
        ' rebuilt from both options' current state.
        AddHandler optGura1.ValueChanged, AddressOf GuraOptionYesNoValueChangedHandler
        AddHandler optGura2.ValueChanged, AddressOf GuraOptionYesNoValueChangedHandler
    End Sub

#End Region ' Construction

#Region "Control Events"


    Private Sub ProtectForComboBoxSelectedIndexChangedHandler( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs)

        ' Handlers dereference Controller.ClientData without a null check, so Controller must be
        ' set before the user can change a selection.
        Dim readonly_ As Boolean = (mReadOnly Or Controller.ClientData.ClientReadOnly) Or Controller.ClientData.IsCurrentSaleReadOnly()
        'Joint, 1st App, 2nd App, Both
        Select Case cboProtectFor.Text

            ' The case matches the displayed text exactly, and any other text leaves the layout as
            ' it was.
            Case "1st App"
                'show app1
                gbxApplicant2.Visible = False
                gbxApplicant2.Enabled = False

                ' A single visible box always sits at x 325, and in the "Both" case the second box
                ' moves to x 520 beside it.
                gbxApplicant1.Location = New Point(325, 3)
                gbxApplicant1.Visible = True
                gbxApplicant1.Enabled = Not (readonly_)
                gbxApplicant1.Text = "Applicant 1"
            Case "2nd App"
                'show app2
                gbxApplicant1.Visible = False
                gbxApplicant1.Enabled = False

                gbxApplicant2.Location = New Point(325, 3)
                gbxApplicant2.Visible = True
                gbxApplicant2.Enabled = Not (readonly_)
                gbxApplicant2.Text = "Applicant 2"

            ' The joint case reuses applicant 1's box and only relabels it, so joint data lands in
            ' the first applicant's controls.
            Case "Joint"
                'hide app2
                gbxApplicant2.Visible = False
                gbxApplicant2.Enabled = False

                gbxApplicant1.Location = New Point(325, 3)
                gbxApplicant1.Visible = True
                gbxApplicant1.Enabled = Not (readonly_)
                gbxApplicant1.Text = "Joint Applicants"
            Case "Both"
                'show both

                gbxApplicant1.Location = New Point(325, 3)
                gbxApplicant1.Visible = True
                gbxApplicant1.Enabled = Not (readonly_)
                gbxApplicant1.Text = "Applicant 1"

                gbxApplicant2.Location = New Point(520, 3)
                gbxApplicant2.Visible = True
                gbxApplicant2.Enabled = Not (readonly_)
                gbxApplicant2.Text = "Applicant 2"
        End Select
    End Sub

    Private Sub BasisComboBoxSelectedIndexChangedHandler( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs)
        Dim readonly_ As Boolean = (mReadOnly Or Controller.ClientData.ClientReadOnly) Or Controller.ClientData.IsCurrentSaleReadOnly()

        ' The shared label appears if either basis is "Increasing", for example basis 1 "Level"
        ' with basis 2 "Increasing" shows the label but only cboIncrease2.
        lblIncrease.Visible = (cboBasis1.Text = "Increasing" OrElse cboBasis2.Text = "Increasing")
        lblIncrease.Enabled = (cboBasis1.Text = "Increasing" OrElse cboBasis2.Text = "Increasing")
        ' Enabled is narrowed after it is computed, so the label can be visible yet disabled when
        ' the screen is read-only.
        If lblIncrease.Enabled = True Then
            lblIncrease.Enabled = Not (readonly_)
        End If

        cboIncrease1.Visible = (cboBasis1.Text = "Increasing")
        cboIncrease1.Enabled = (cboBasis1.Text = "Increasing") And Not readonly_

        cboIncrease2.Visible = (cboBasis2.Text = "Increasing")
        cboIncrease2.Enabled = (cboBasis2.Text = "Increasing") And Not readonly_

    End Sub

    Private Sub GuraOptionYesNoValueChangedHandler( _
        ByVal sender As Object, _
        ByVal pblnValue As Boolean)

        Dim readonly_ As Boolean = (mReadOnly Or Controller.ClientData.ClientReadOnly) Or Controller.ClientData.IsCurrentSaleReadOnly()

        ' An applicant's premium-increase input shows when their guarantee option reads No, and
        ' the DBNull state check keeps an unanswered option from counting as No.
        lblPremiumIncrease.Visible = (Not optGura1.GetValue And Not (optGura1.GetState Is System.DBNull.Value)) OrElse (Not optGura2.GetValue And Not (optGura2.GetState Is System.DBNull.Value))
        lblPremiumIncrease.Enabled = (Not optGura1.GetValue And Not (optGura1.GetState Is System.DBNull.Value)) OrElse (Not optGura2.GetValue And Not (optGura2.GetState Is System.DBNull.Value))
        If lblPremiumIncrease.Enabled = True Then
            lblPremiumIncrease.Enabled = Not (readonly_)
        End If
        optPremiumIncrease1.Visible = Not optGura1.GetValue And Not (optGura1.GetState Is System.DBNull.Value)
        ' Visible and Enabled use the same test, with Enabled also requiring the screen not to be
        ' read-only.
        optPremiumIncrease1.Enabled = Not readonly_ And Not optGura1.GetValue And Not (optGura1.GetState Is System.DBNull.Value)
        optPremiumIncrease2.Visible = Not optGura2.GetValue And Not (optGura2.GetState Is System.DBNull.Value)
        optPremiumIncrease2.Enabled = Not readonly_ And Not optGura2.GetValue And Not (optGura2.GetState Is System.DBNull.Value)

    End Sub

#End Region

    ''' <summary>
    ''' The value is only applied in Load, so setting it after the control has loaded does not
    ''' change the quote buttons here.
    ''' </summary>
    Private _ShowIntegrationButtons As Boolean = True
    Public Property ShowIntegrationButtons() As Boolean
        Get
            Return _ShowIntegrationButtons
        End Get
        Set(ByVal Value As Boolean)
            _ShowIntegrationButtons = Value
        End Set
    End Property

    Private Sub CriticalIllness_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Without a controller and client data, Load does nothing, and the quote buttons keep
        ' their designer visibility.
        If (Not Me.Controller Is Nothing) AndAlso (Not Me.Controller.ClientData Is Nothing) Then
            optMoreMaterialFacts1.SalesInfoUID = Me.Controller.ClientData.CurrentSalesInfoUID
            optMoreMaterialFacts2.SalesInfoUID = Me.Controller.ClientData.CurrentSalesInfoUID
            ' Each quote button needs both this property and the integration check to allow it,
            ' and And evaluates the integration check even when the property is false.
            ButtonQuote1.Visible = _ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.CriticalIllness, Me.Controller.ClientData)
            ButtonQuote2.Visible = _ShowIntegrationButtons And FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.CriticalIllness, Me.Controller.ClientData)
        End If
    End Sub

#Region "Properties"
    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value

            ' Setting the flag pushes the read-only state down through the child controls, and
            ' later handler runs also include mReadOnly in their read-only result.
            crm.ScreenUtils.SetReadOnly(mReadOnly, Me)

        End Set
    End Property
    Public Property Controller() As IInsuranceNeedsController
        Get
            Return _objController
        End Get
        Set(ByVal Value As IInsuranceNeedsController)
            _objController = Value
        End Set
    End Property

    Private _objController As IInsuranceNeedsController


#End Region

End Class
End Namespace
