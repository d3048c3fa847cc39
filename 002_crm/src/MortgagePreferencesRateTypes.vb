' Shows a mortgage preferences panel of Yes/No options, two radio groups (initial benefit period
' and early repayment charge options) and a full-explanation switch. It decides whether the panel
' is complete. The radio groups are exposed as fixed strings through two properties. Their change
' handlers update alert icons through MandatoryExtender and pass validation upward as the
' FactFindControlValidating event. The Lanvalor-only checks in isComplete and InitialiseControl
' depend on the CD version in the user settings, so the panel behaves differently per version.
Imports crmDBA
Imports crmDBA.SystemInfo

''' <summary>
''' Each Yes/No option shows its matching text box only while it is Yes, and the full-explanation
''' switch shows or hides three panels as a group.
''' </summary>
Public Class MortgagePreferencesRateTypes

    ''' <summary>
    ''' Raised whenever MandatoryExtender validates a control, and after a radio button changes
    ''' while this panel is visible, so a host can recheck completeness.
    ''' </summary>
    Public Event FactFindControlValidating()
    ''' <summary>
    ''' Raised after every full-explanation change, including the forced reset from
    ''' InitialiseControl.
    ''' </summary>
    Public Event FullExplanationValueChanged()

    ''' <summary>
    ''' Checks the logic of the new rate types validation and checks that all controls on the
    ''' panel are validated.
    ''' </summary>
    ''' <returns></returns>
    Public Function isComplete() As Boolean

        ' ValidateAll runs first so the extender's state is current before IsValid is read at the
        ' end.
        MandatoryExtender.ValidateAll()

        Dim Result1 As Boolean = True
        Dim Result2 As Boolean = True

        ' Both radio checks are called before any early return, so their alert icons are refreshed
        ' even when the Yes/No check below fails.
        If User.UserSettings().GetCDversion = UserSettings.eCDversion.Lanvalor Then
            Result1 = ValidateInitialBenefitPeriod()

            Result2 = ValidateERCOptions()

            ' Only these five options count toward the rule that at least one must be Yes. The
            ' other Yes/No options play no part here. For example, if options 1, 2, 3, MinPayment
            ' and 10 are all No, the panel is incomplete even when option 4 is Yes.
            If optPrefs1.Enabled = True Then
                'Yes_No values
                If optPrefs1.GetValueString = "No" And _
                         optPrefs2.GetValueString = "No" And _
                         optPrefs3.GetValueString = "No" And _
                    optMinPayment.GetValueString = "No" And _
                    optPrefs10.GetValueString = "No" Then
                    'OK - OK - OK - OK one of these MUST be selected
                    If optPrefs1.Visible = True Then
                        ' The prompt only appears while the options are visible, but False is
                        ' still returned when they are hidden.
                        DataAccess.MsgBox(My.Resources.LanvalorFFprompt, MsgBoxStyle.Information, "The Key")
                    End If

                    ' This returns before IsValid is read, so the extender result does not matter
                    ' in this case.
                    Return False
                End If
            End If
        End If

        ' VB And evaluates all three operands. For example, with no benefit period chosen while
        ' that group is mandatory, Result1 is False and the panel is incomplete even if IsValid is
        ' True.
        Return Result1 And Result2 And Me.MandatoryExtender.IsValid()

    End Function

    Private Function ValidateERCOptions() As Boolean

        Dim ERCstring As String = Me.ERCoptions 'string of the selected radiobutton
        ' A Nothing status is treated the same as True (mandatory). Only an explicit False skips
        ' the check.
        Dim ERCValidatedOK As Boolean? = Me.MandatoryExtender.GetMandatoryStatusFromSetupValues(Me.LabelHowLong.Name, Me.Panellanvalor2.Name)
        If ERCValidatedOK Is Nothing Or ERCValidatedOK = True Then
            ' An empty string means no ERC button is checked. The alert is added or removed to
            ' match that result.
            If ERCstring = "" Then
                Me.MandatoryExtender.AddExternalAlert(Me.LabelHowLong, Me.Panellanvalor2, MandatoryExtender.AlertStyle.IconRight)
            Else
                Me.MandatoryExtender.RemoveExternalAlert(Me.LabelHowLong, Me.Panellanvalor2, MandatoryExtender.AlertStyle.IconRight)
            End If

            Return ERCstring <> String.Empty

        End If

        ' The group is not mandatory, so an empty selection passes and the alert is left as it is.
        Return True 'return true if it is not set to mandatory

    End Function

    Private Function ValidateInitialBenefitPeriod() As Boolean

        Dim IBPstring As String = Me.InitailBenefitPeriod 'string of the selected radiobutton
        ' This follows the same rule as ValidateERCOptions: a Nothing or True setup value makes
        ' the group mandatory.
        Dim IBPValidatedOK As Boolean? = Me.MandatoryExtender.GetMandatoryStatusFromSetupValues(Me.LabelIntialBenefit.Name, Me.Panellanvalor2.Name)
        If IBPValidatedOK Is Nothing Or IBPValidatedOK = True Then
            ' This reads the property again rather than IBPstring, which gives the same value.
            If Me.InitailBenefitPeriod = "" Then
                Me.MandatoryExtender.AddExternalAlert(Me.LabelIntialBenefit, Me.Panellanvalor2, MandatoryExtender.AlertStyle.IconRight)
            Else
                Me.MandatoryExtender.RemoveExternalAlert(Me.LabelIntialBenefit, Me.Panellanvalor2, MandatoryExtender.AlertStyle.IconRight)
            End If

            Return IBPstring <> String.Empty

        End If

        Return True 'return true if it is not set to mandatory

    End Function

    ''' <summary>
    ''' The two radio groups stay separate because these buttons sit inside Panel1 and the ERC
    ''' buttons sit directly in Panellanvalor2.
    ''' </summary>
    Public Property InitailBenefitPeriod() As String
        Get
            ' The buttons are tested in a fixed order, and String.Empty means none is checked.
            If Me.rbOverFiveYears.Checked = True Then
                Return "Over 5"
            ElseIf Me.rbUpToTwoYears.Checked = True Then
                Return "Upto 2"
            ElseIf Me.rbBetweenTwoAndFive.Checked = True Then
                Return "2 to 5"
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            ' Values must match exactly, for example "Upto 2". Any other value, including
            ' String.Empty, changes nothing, so it cannot clear an earlier selection.
            Select Case value
                Case "Over 5"
                    Me.rbOverFiveYears.Checked = True
                Case "Upto 2"
                    Me.rbUpToTwoYears.Checked = True
                Case "2 to 5"
                    Me.rbBetweenTwoAndFive.Checked = True
            End Select
        End Set
    End Property

    Public Property ERCoptions() As String
        Get
            ' These strings are the ones the setter below accepts, so reading a value and writing
            ' it back restores the same button.
            If Me.rbNoTie.Checked = True Then
                Return "No Tie"
            ElseIf Me.rbNoExtTie.Checked = True Then
                Return "No Extended Tie"
            ElseIf Me.rbTieIn.Checked = True Then
                Return "Tie In"
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            ' An unmatched value leaves the current ERC selection unchanged.
            Select Case value
                Case "No Tie"
                    Me.rbNoTie.Checked = True
                Case "No Extended Tie"
                    Me.rbNoExtTie.Checked = True
                Case "Tie In"
                    Me.rbTieIn.Checked = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The text box is tied to the option's value, so it stays hidden whenever the option is No.
    ''' </summary>
    Private Sub optPrefs1_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs1.ValueChanged
        If value Then
            Me.txtPrefs1.Visible = True
        Else
            Me.txtPrefs1.Visible = False
        End If
    End Sub

    Private Sub optPrefs2_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs2.ValueChanged
        If value Then
            Me.txtPrefs2.Visible = True
        Else
            Me.txtPrefs2.Visible = False
        End If
    End Sub

    Private Sub optPrefs3_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs3.ValueChanged
        If value Then
            Me.txtPrefs3.Visible = True
        Else
            Me.txtPrefs3.Visible = False
        End If
    End Sub

    Private Sub optMinPayment_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optMinPayment.ValueChanged
        If value Then
            Me.txtMinPayment.Visible = True
        Else
            Me.txtMinPayment.Visible = False
        End If
    End Sub

    Private Sub optPrefs4_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs4.ValueChanged
        If value Then
            Me.txtPrefs4.Visible = True
        Else
            Me.txtPrefs4.Visible = False
        End If
    End Sub

    Private Sub optPrefs5_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs5.ValueChanged
        If value Then
            Me.txtPrefs5.Visible = True
        Else
            Me.txtPrefs5.Visible = False
        End If
    End Sub

    Private Sub optPrefs6_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs6.ValueChanged
        If value Then
            Me.txtPrefs6.Visible = True
        Else
            Me.txtPrefs6.Visible = False
        End If
    End Sub

    Private Sub optPrefs7_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs7.ValueChanged
        If value Then
            Me.txtPrefs7.Visible = True
        Else
            Me.txtPrefs7.Visible = False
        End If
    End Sub

    Private Sub optPrefs8_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs8.ValueChanged
        If value Then
            Me.txtPrefs8.Visible = True
        Else
            Me.txtPrefs8.Visible = False
        End If
    End Sub

    Private Sub optPrefs9_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs9.ValueChanged
        If value Then
            Me.txtPrefs9.Visible = True
        Else
            Me.txtPrefs9.Visible = False
        End If
    End Sub

    Private Sub optPrefs10_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs10.ValueChanged
        If value Then
            Me.txtPrefs10.Visible = True
        Else
            Me.txtPrefs10.Visible = False
        End If
    End Sub

    Private Sub optPrefs11_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optPrefs11.ValueChanged
        If value Then
            Me.txtPrefs11.Visible = True
        Else
            Me.txtPrefs11.Visible = False
        End If
    End Sub

    Public Sub InitialiseControl()
        If User.UserSettings().GetCDversion = UserSettings.eCDversion.Lanvalor Then
            ' Sender Nothing is harmless because the handler ignores it. Passing False hides and
            ' disables the three panels and raises FullExplanationValueChanged.
            optFullExplanation_ValueChanged(Nothing, False)
        End If
    End Sub


    Private Sub optFullExplanation_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optFullExplanation.ValueChanged
        ' Visibility and Enabled always move together. Hiding Panellanvalor2 also hides both radio
        ' groups, although isComplete still validates them.
        Me.Panel2.Visible = value
        Me.Panel2.Enabled = value
        Me.PanelLinkSavings.Visible = value
        Me.PanelLinkSavings.Enabled = value

        Me.Panellanvalor2.Visible = value
        Me.Panellanvalor2.Enabled = value

        RaiseEvent FullExplanationValueChanged()

    End Sub


    ''' <summary>
    ''' CheckedChanged fires for the button being cleared and the button being checked, so one
    ''' switch runs this handler twice. The Boolean result is not used; the call only refreshes the
    ''' alert icon.
    ''' </summary>
    Private Sub rbUpToTwoYears_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBetweenTwoAndFive.CheckedChanged, rbUpToTwoYears.CheckedChanged, rbOverFiveYears.CheckedChanged
        ValidateInitialBenefitPeriod()
        ' While the panel is hidden, for example when the properties are set during load, no
        ' FactFindControlValidating event is raised.
        If Me.Visible Then MandatoryExtender_ControlValidating()

    End Sub

    Private Sub rbTieIn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTieIn.CheckedChanged, rbNoExtTie.CheckedChanged, rbNoTie.CheckedChanged

        ' This mirrors the benefit-period handler for the three ERC buttons, which form their own
        ' group inside Panellanvalor2.
        ValidateERCOptions()
        If Me.Visible Then MandatoryExtender_ControlValidating()

    End Sub


    ''' <summary>
    ''' Relays the extender's validation to listeners of this panel without passing any details.
    ''' </summary>
    Private Sub MandatoryExtender_ControlValidating() Handles MandatoryExtender.ControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub

End Class
