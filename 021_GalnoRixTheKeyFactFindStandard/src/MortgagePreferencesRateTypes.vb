' A user control that captures mortgage rate-type preferences. The initial benefit period and the
' early-repayment-charge tie options are each a group of three radio buttons, exposed as fixed
' text codes through string properties. Changing either group re-runs its mandatory check, which
' shows or clears an alert icon through MandatoryExtender, and then notifies the host through
' FactFindControlValidating when the control is visible. The preference option toggles show or
' hide their matching text boxes.
Imports System.ComponentModel
Public Class MortgagePreferencesRateTypes

#Region "Events"
    Public Event FactFindControlValidating()
    Public Event FullExplanationValueChanged()
#End Region

#Region "Methods"
    ''' <summary>
    ''' ValidateAll must run before IsValid so the result reflects the current values rather than an
    ''' earlier check.
    ''' </summary>
    Public Function isComplete() As Boolean
        MandatoryExtender.ValidateAll()
        Return MandatoryExtender.IsValid()
    End Function
    Private Function ValidateERCOptions() As Boolean
        Dim s As String = ERCoptions
        ' The setup lookup is keyed by the label and panel names, so renaming either control
        ' changes which setup value applies.
        Dim mandatory As Nullable(Of Boolean) = MandatoryExtender.GetMandatoryStatusFromSetupValues(Me.LabelHowLong.Name, Me.Panellanvalor2.Name)
        ' The field is treated as mandatory unless setup returns an explicit False. No value or
        ' True both enforce the check, and only False skips it and returns True.
        If (Not mandatory.HasValue Or mandatory.GetValueOrDefault()) Then
            If (s = "") Then
                MandatoryExtender.AddExternalAlert(Me.LabelHowLong, Me.Panellanvalor2, crm.MandatoryExtender.AlertStyle.IconRight)
            Else
                MandatoryExtender.RemoveExternalAlert(Me.LabelHowLong, Me.Panellanvalor2, crm.MandatoryExtender.AlertStyle.IconRight)
            End If
            ' Only an empty selection fails. The alert indicator sits on LabelHowLong within
            ' Panellanvalor2, so it is added or removed here rather than through ValidateAll.
            Return s <> String.Empty
        End If
        Return True
    End Function
    ''' <summary>
    ''' This mirrors ValidateERCOptions for the benefit-period group. The alert is placed on
    ''' LabelIntialBenefit, and the check passes only when one of the three radio buttons is
    ''' checked.
    ''' </summary>
    Private Function ValidateInitialBenefitPeriod() As Boolean
        Dim s As String = InitailBenefitPeriod
        Dim mandatory As Nullable(Of Boolean) = MandatoryExtender.GetMandatoryStatusFromSetupValues(Me.LabelIntialBenefit.Name, Me.Panellanvalor2.Name)
        If (Not mandatory.HasValue Or mandatory.GetValueOrDefault()) Then
            If (InitailBenefitPeriod = "") Then
                MandatoryExtender.AddExternalAlert(Me.LabelIntialBenefit, Me.Panellanvalor2, crm.MandatoryExtender.AlertStyle.IconRight)
            Else
                MandatoryExtender.RemoveExternalAlert(Me.LabelIntialBenefit, Me.Panellanvalor2, crm.MandatoryExtender.AlertStyle.IconRight)
            End If
            Return s <> String.Empty
        End If
        Return True
    End Function
    ''' <summary>
    ''' The getter checks the buttons in a fixed order and returns the code of the first checked
    ''' one. It returns an empty string when none is checked, which is the value the validators
    ''' treat as missing.
    ''' </summary>
    Public Property InitailBenefitPeriod() As String
        Get
            If rbOverFiveYears.Checked Then Return "Over 5"
            If rbUpToTwoYears.Checked Then Return "Upto 2"
            If rbBetweenTwoAndFive.Checked Then Return "2 to 5"
            Return String.Empty
        End Get
        Set(ByVal Value As String)
            ' Only the three codes the getter produces are matched. Any other value, including an
            ' empty string, falls through and leaves the current selection unchanged rather than
            ' clearing it.
            Select Case Value
                Case "Over 5"
                    rbOverFiveYears.Checked = True
                Case "Upto 2"
                    rbUpToTwoYears.Checked = True
                Case "2 to 5"
                    rbBetweenTwoAndFive.Checked = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' This has the same scheme as InitailBenefitPeriod: "No Tie", "No Extended Tie" or "Tie In"
    ''' maps to one radio button each, and the getter returns an empty string when none is checked.
    ''' </summary>
    Public Property ERCoptions() As String
        Get
            If rbNoTie.Checked Then Return "No Tie"
            If rbNoExtTie.Checked Then Return "No Extended Tie"
            If rbTieIn.Checked Then Return "Tie In"
            Return String.Empty
        End Get
        Set(ByVal Value As String)
            ' A stored code must match exactly, including case and spacing. For example, "No tie"
            ' checks nothing and leaves ERCoptions reporting its previous selection.
            Select Case Value
                Case "No Tie"
                    rbNoTie.Checked = True
                Case "No Extended Tie"
                    rbNoExtTie.Checked = True
                Case "Tie In"
                    rbTieIn.Checked = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Each option toggle follows the same pattern. Its text box is visible exactly while the
    ''' toggle's value is True, so hiding happens when the value turns False.
    ''' </summary>
    Private Sub optPrefs1_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs1.ValueChanged

        If value Then
            txtPrefs1.Visible() = True
        Else
            txtPrefs1.Visible() = False
        End If

    End Sub

    Private Sub optPrefs2_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs2.ValueChanged

        If value Then
            txtPrefs2.Visible() = True
        Else
            txtPrefs2.Visible() = False
        End If

    End Sub

    Private Sub optPrefs3_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs3.ValueChanged

        If value Then
            txtPrefs3.Visible() = True
        Else
            txtPrefs3.Visible() = False
        End If

    End Sub

    Private Sub optMinPayment_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optMinPayment.ValueChanged

        If value Then
            txtMinPayment.Visible() = True
        Else
            txtMinPayment.Visible() = False
        End If

    End Sub

    Private Sub optPrefs4_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs4.ValueChanged

        If value Then
            txtPrefs4.Visible() = True
        Else
            txtPrefs4.Visible() = False
        End If

    End Sub

    Private Sub optPrefs5_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs5.ValueChanged

        If value Then
            txtPrefs5.Visible() = True
        Else
            txtPrefs5.Visible() = False
        End If

    End Sub

    Private Sub optPrefs6_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs6.ValueChanged

        If value Then
            txtPrefs6.Visible() = True
        Else
            txtPrefs6.Visible() = False
        End If

    End Sub

    Private Sub optPrefs7_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs7.ValueChanged

        If value Then
            txtPrefs7.Visible() = True
        Else
            txtPrefs7.Visible() = False
        End If

    End Sub

    Private Sub optPrefs8_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs8.ValueChanged

        If value Then
            txtPrefs8.Visible() = True
        Else
            txtPrefs8.Visible() = False
        End If

    End Sub

    Private Sub optPrefs9_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs9.ValueChanged

        If value Then
            txtPrefs9.Visible() = True
        Else
            txtPrefs9.Visible() = False
        End If

    End Sub

    Private Sub optPrefs10_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs10.ValueChanged

        If value Then
            txtPrefs10.Visible() = True
        Else
            txtPrefs10.Visible() = False
        End If

    End Sub

    Private Sub optPrefs11_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs11.ValueChanged

        If value Then
            txtPrefs11.Visible() = True
        Else
            txtPrefs11.Visible() = False
        End If

    End Sub

    Public Sub InitialiseControl()

    End Sub

    ''' <summary>
    ''' One flag drives both Visible and Enabled on three panels together, and the host is then told
    ''' through FullExplanationValueChanged. Panellanvalor2 holds the benefit-period and ERC alerts,
    ''' so hiding it also hides those indicators.
    ''' </summary>
    Private Sub optFullExplanation_ValueChanged(ByVal sender As Object, ByVal value As Boolean)
        Me.Panel2.Visible = value
        Me.Panel2.Enabled = value
        Me.PanelLinkSavings.Visible = value
        Me.PanelLinkSavings.Enabled = value
        Me.Panellanvalor2.Visible = value
        Me.Panellanvalor2.Enabled = value
        RaiseEvent FullExplanationValueChanged()
    End Sub

    ''' <summary>
    ''' Switching from one button to another raises CheckedChanged on both of them. Validation
    ''' therefore runs twice, and the second run sees the final selection.
    ''' </summary>
    Private Sub rbUpToTwoYears_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOverFiveYears.CheckedChanged, rbUpToTwoYears.CheckedChanged, rbBetweenTwoAndFive.CheckedChanged
        ValidateInitialBenefitPeriod()
        ' The Visible guard keeps property assignments made while the control is hidden, such as
        ' loading saved values, from raising FactFindControlValidating to the host.
        If Me.Visible Then
            MandatoryExtender_ControlValidating()
        End If
    End Sub

    Private Sub rbTieIn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNoTie.CheckedChanged, rbTieIn.CheckedChanged, rbNoExtTie.CheckedChanged
        ValidateERCOptions()
        If Me.Visible Then
            MandatoryExtender_ControlValidating()
        End If
    End Sub

    ''' <summary>
    ''' Validation raised by the extender and the radio-button handlers both reach the host through
    ''' this single FactFindControlValidating event.
    ''' </summary>
    Private Sub MandatoryExtender_ControlValidating() Handles MandatoryExtender.ControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub

#End Region

#Region "Construction and Destruction"

    ''' <summary>
    ''' InitializeComponent creates the radio buttons and panels that the properties and validators
    ''' read, so it must run before either is used.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

End Class
