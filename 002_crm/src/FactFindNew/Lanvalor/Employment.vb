' Adapts the inherited employment fact-find page to a FactFindType, which decides which employment
' fields show, which are mandatory and whether employer addresses must be valid. LoadData records
' the type, runs the base load, locks fields and wires the status lists, then runs the status
' handler once so the layout matches the loaded ticks. Each change to either applicant's status
' list recomputes visibility for both applicants, updates address alerts and start-date mandatory
' flags, then revalidates. IsComplete combines the mandatory extender's verdict with employer
' address validity, and InitializeMandatoryStatus registers the fields that verdict checks.
Namespace FactFindNew.Lanvalor
Public Class Employment
    Inherits crm.FactFindNew.Employment

    ''' <summary>
    ''' IsComplete, InitializeMandatoryStatus and the status handler all branch on this value, so it
    ''' has to be set by LoadData before they run.
    ''' </summary>
    Private _objLanvalorFactfindType As FactFindType

    Public Property LanvalorFactFindType() As FactFindType
        Get
            Return Me._objLanvalorFactfindType
        End Get
        Set(ByVal value As FactFindType)
            Me._objLanvalorFactfindType = value
        End Set
    End Property

#Region "Overridden Followup.IsComplete Property"

    ''' <summary>
    ''' ProtectionOnly counts only the mandatory extender's result. Otherwise employer address validity
    ''' for each applicant is ANDed in, and its alert is added or removed to match.
    ''' </summary>
    Public Overrides ReadOnly Property IsComplete() As Boolean
        Get

            ' With no client loaded, the page reports incomplete before any validation runs, so no
            ' alerts are touched.
            If Controller.ClientData Is Nothing Then Return False

            ' ValidateAll runs first so that IsValid reflects the current field values and not a
            ' stale result.
            MandatoryExtenderEmployment.ValidateAll()
            Dim blnIsComplete = MandatoryExtenderEmployment.IsValid

            Dim blnIsJoint As Boolean = Controller.ClientData.isJoint
            Dim blnFullAddressRequired As Boolean
            Dim blnJointFullAddressRequired As Boolean

            ' An employer address is wanted only when Employed or Self Employed is ticked. The
            ' joint flag is also ANDed with isJoint, so a single client never needs applicant 2's
            ' address.
            blnFullAddressRequired = GlobalApp.CheckListItemIsChecked(lstEmploy1, "Employed", False) _
                Or GlobalApp.CheckListItemIsChecked(lstEmploy1, "Self Employed", False)

            blnJointFullAddressRequired = (GlobalApp.CheckListItemIsChecked(lstEmploy2, "Employed", False) _
                Or GlobalApp.CheckListItemIsChecked(lstEmploy2, "Self Employed", False)) _
                And blnIsJoint

            ' MortgageLooking never needs an employer address, so both flags drop to the Else
            ' branches, which clear the alerts.
            If Me.LanvalorFactFindType = Lanvalor.FactFindType.MortgageLooking Then
                blnFullAddressRequired = False
                If blnIsJoint Then
                    blnJointFullAddressRequired = False
                End If
            End If

            ' ProtectionOnly returns before the address checks, so existing address alerts are left as
            ' they are for that type.
            If Me.LanvalorFactFindType = Lanvalor.FactFindType.ProtectionOnly Then Return blnIsComplete

            ' A Nothing result means no setup value exists, and the address is then treated as
            ' mandatory. An explicit False switches the check off: completeness is unchanged and
            ' the existing alert is neither added nor removed.
            Dim blnApp1EmploymentAddressHasValue As Boolean? = MandatoryExtenderEmployment.GetMandatoryStatusFromSetupValues(Me.btnEmploymentAddress1.Name, Me.Name)
            If blnFullAddressRequired Then
                If Not blnApp1EmploymentAddressHasValue.HasValue OrElse blnApp1EmploymentAddressHasValue.Value Then
                    blnIsComplete = blnIsComplete And Controller.IsApp1EmploymentAddressValid
                    If Not Controller.IsApp1EmploymentAddressValid Then
                        MandatoryExtenderEmployment.AddExternalAlert(btnEmploymentAddress1, Me, MandatoryExtender.AlertStyle.IconRight)
                    Else
                        MandatoryExtenderEmployment.RemoveExternalAlert(btnEmploymentAddress1, Me, MandatoryExtender.AlertStyle.IconRight)
                    End If
                End If
            Else
                MandatoryExtenderEmployment.RemoveExternalAlert(btnEmploymentAddress1, Me, MandatoryExtender.AlertStyle.IconRight)
            End If

            ' For a single client, applicant 2's address alert is left exactly as it was.
            If blnIsJoint Then
                Dim blnApp2EmploymentAddressHasValue As Boolean? = MandatoryExtenderEmployment.GetMandatoryStatusFromSetupValues(Me.btnEmploymentAddress2.Name, Me.PanelJoint.Name)
                If blnJointFullAddressRequired Then
                    If Not blnApp2EmploymentAddressHasValue.HasValue OrElse blnApp2EmploymentAddressHasValue.Value Then
                        blnIsComplete = blnIsComplete And Controller.IsApp2EmploymentAddressValid
                        If Not Controller.IsApp2EmploymentAddressValid Then
                            MandatoryExtenderEmployment.AddExternalAlert(btnEmploymentAddress2, PanelJoint, MandatoryExtender.AlertStyle.IconRight)
                        Else
                            MandatoryExtenderEmployment.RemoveExternalAlert(btnEmploymentAddress2, PanelJoint, MandatoryExtender.AlertStyle.IconRight)
                        End If
                    End If
                Else
                    MandatoryExtenderEmployment.RemoveExternalAlert(btnEmploymentAddress2, PanelJoint, MandatoryExtender.AlertStyle.IconRight)
                End If
            End If

            Return blnIsComplete

        End Get
    End Property

#End Region

#Region "Overridden LoadData Method"

    ''' <summary>
    ''' The type is stored first so that every later step, including the handler calls at the end,
    ''' branches on the right type.
    ''' </summary>
    Public Overrides Sub LoadData(ByRef pobjClientData As crmDBA.Client, pobjLanvalorFactFindType As FactFindType)

        Me.LanvalorFactFindType = pobjLanvalorFactFindType
        MyBase.LoadData(pobjClientData)

        InitialiseEmploymentControl()

        ' The handlers ignore their arguments, so they are called directly with Nothing. This
        ' makes visibility, alerts and the basis match the loaded ticks before the user edits
        ' anything, and it must run after InitialiseEmploymentControl so the ProtectionOnly locks
        ' are already in place.
        App1EmploymentStatusSelectedIndexChangedHandler(Me, Nothing)
        App2EmploymentStatusSelectedIndexChangedHandler(Me, Nothing)

    End Sub

    Private Sub InitialiseEmploymentControl()

        Me.btnMoreOccupations.Text = "Occupation Details"
        Me.btnPreviousEmployment1.Text = "Previous Employment Details"
        Me.btnPreviousEmployment2.Text = "Previous Employment Details"

        ' The status handler rewrites Enabled on txtEmploy and cboEmpBasis later. For ProtectionOnly
        ' it forces those to False, so this lock holds.
        If Me.LanvalorFactFindType = Lanvalor.FactFindType.ProtectionOnly Then

            '... set other employment controls to readonly
            Me.lstEmploy1.Enabled = False
            Me.lstEmploy2.Enabled = False

            '... set permanent controls to readonly
            Me.txtEmploy1.Enabled = False
            Me.txtEmploy2.Enabled = False

            Me.btnEmploymentAddress1.Enabled = False
            Me.btnEmploymentAddress2.Enabled = False

            Me.cboEmpBasis1.Enabled = False
            Me.cboEmpBasis2.Enabled = False

            '... set permanent controls to readonly
            Me.dteContractEnd1.Enabled = False
            Me.dteContractEnd2.Enabled = False

            Me.dteStarted1.Enabled = False
            Me.dteStarted2.Enabled = False

            Me.txtProb1.Enabled = False
            Me.txtProb2.Enabled = False
            Me.optInProbation1.Enabled = False
            Me.optInProbation2.Enabled = False

            Me.txtRetire1.Enabled = False
            Me.txtRetire2.Enabled = False

            Me.txtPrevOcc1.Enabled = False
            Me.txtPrevOcc2.Enabled = False

            Me.txtPreEmp1.Enabled = False
            Me.txtPreEmp2.Enabled = False

            Me.dteStarted1.Enabled = False
            Me.dteStarted2.Enabled = False

            '... disable buttons
            Me.btnMoreOccupations.Enabled = False
            Me.btnPreviousEmployment1.Enabled = False
            Me.btnPreviousEmployment2.Enabled = False

        End If


        AddHandler Me.lstEmploy1.SelectedIndexChanged, AddressOf Me.App1EmploymentStatusSelectedIndexChangedHandler
        AddHandler Me.lstEmploy1.Leave, AddressOf Me.App1EmploymentStatusLeaveHandler

        AddHandler Me.lstEmploy2.SelectedIndexChanged, AddressOf Me.App2EmploymentStatusSelectedIndexChangedHandler
        AddHandler Me.lstEmploy2.Leave, AddressOf Me.App2EmploymentStatusLeaveHandler

        ' ProtectionOnly has no mortgage section.
        Me.PanelMort.Visible = Not (LanvalorFactFindType = Lanvalor.FactFindType.ProtectionOnly)

    End Sub


    ''' <summary>
    ''' Fields are registered by type: ProtectionOnly gets only occupation; the other types add
    ''' status, employer, basis and contract end; MortgageFound also adds start date, retirement and
    ''' previous employment. Applicant 2 is registered only for joint clients.
    ''' </summary>
    Protected Overrides Sub InitializeMandatoryStatus()

        ' Unlike IsComplete, this does not check ClientData for Nothing, so client data must be
        ' loaded before this runs.
        Dim blnIsJoint As Boolean = Controller.ClientData.isJoint

        ' Occupation is mandatory for every type, including ProtectionOnly. Everything below is
        ' skipped for ProtectionOnly.
        SetMandatoryStatus(txtOcc1, Me, True)

        If blnIsJoint Then
            SetMandatoryStatus(txtOcc2, Me.PanelJoint, True)
        End If

        If Not Me.LanvalorFactFindType = Lanvalor.FactFindType.ProtectionOnly Then

            SetMandatoryStatus(lstEmploy1, Me, True)
            SetMandatoryStatus(txtEmploy1, Me, True)
            ' Mirrors IsComplete: MortgageLooking never gets an employer address alert.
            If Not Controller.IsApp1EmploymentAddressValid AndAlso Me.LanvalorFactFindType <> Lanvalor.FactFindType.MortgageLooking Then
                MandatoryExtenderEmployment.AddExternalAlert(btnEmploymentAddress1, Me, MandatoryExtender.AlertStyle.IconRight)
            End If
            SetMandatoryStatus(txtOcc1, Me, True)
            SetMandatoryStatus(cboEmpBasis1, Me, True)
            SetMandatoryStatus(dteContractEnd1, Me, True)
            ' Start date, retirement and previous employment are only mandatory for
            ' MortgageFound.
            If Me.LanvalorFactFindType = Lanvalor.FactFindType.MortgageFound Then
                SetMandatoryStatus(dteStarted1, Me, True)
                SetMandatoryStatus(txtRetire1, Me, True)
                ' Previous-employment fields use PanelPrevEmp1 as their container, while the other
                ' applicant 1 fields use the page itself.
                SetMandatoryStatus(txtPreEmp1, Me.PanelPrevEmp1, True)
                SetMandatoryStatus(txtPrevOcc1, Me.PanelPrevEmp1, True)
                SetMandatoryStatus(dtePrevEmpStart1, Me.PanelPrevEmp1, True)
                SetMandatoryStatus(dtePrevEmpLeft1, Me.PanelPrevEmp1, True)
            End If

            If blnIsJoint Then

                SetMandatoryStatus(lstEmploy2, Me.PanelJoint, True)
                SetMandatoryStatus(txtEmploy2, Me.PanelJoint, True)
                If Not Controller.IsApp2EmploymentAddressValid AndAlso Me.LanvalorFactFindType <> Lanvalor.FactFindType.MortgageLooking Then
                    MandatoryExtenderEmployment.AddExternalAlert(btnEmploymentAddress2, Me.PanelJoint, MandatoryExtender.AlertStyle.IconRight)
                End If
                SetMandatoryStatus(txtOcc2, Me.PanelJoint, True)
                SetMandatoryStatus(cboEmpBasis2, Me.PanelJoint, True)
                SetMandatoryStatus(dteContractEnd2, Me.PanelJoint, True)
                If LanvalorFactFindType = Lanvalor.FactFindType.MortgageFound Then
                    SetMandatoryStatus(dteStarted2, Me.PanelJoint, True)
                    SetMandatoryStatus(txtRetire2, Me.PanelJoint, True)
                    SetMandatoryStatus(txtPreEmp2, Me.PanelPrevEmp2, True)
                    SetMandatoryStatus(txtPrevOcc2, Me.PanelPrevEmp2, True)
                    SetMandatoryStatus(dtePrevEmpStart2, Me.PanelPrevEmp2, True)
                    SetMandatoryStatus(dtePrevEmpLeft2, Me.PanelPrevEmp2, True)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Registers the control for the Lanvalor client and the given container. Passing False
    ''' keeps the registration but clears the mandatory flag.
    ''' </summary>
    Private Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean)
        'Note:  Why isn't MandatoryExtender TypeConverter doing this automatically?

        MandatoryExtenderEmployment.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
        MandatoryExtenderEmployment.SetClients(pobjControl, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        MandatoryExtenderEmployment.SetContainer(pobjControl, pobjContainer)
        MandatoryExtenderEmployment.SetMandatory(pobjControl, pblnMandatory)

    End Sub


#End Region

    ''' <summary>
    ''' Both handlers ignore which list changed and recompute both applicants, because the shared
    ''' labels set at the end depend on both.
    ''' </summary>
    Private Sub App1EmploymentStatusSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Call JointAppEmploymentStatusSelectedIndexChangedHandler()
    End Sub
    Private Sub App2EmploymentStatusSelectedIndexChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Call JointAppEmploymentStatusSelectedIndexChangedHandler()
    End Sub

    ''' <summary>
    ''' A basis string left as Nothing means the combo is not touched. An empty string clears it,
    ''' and "Contract" selects it.
    ''' </summary>
    Private Sub JointAppEmploymentStatusSelectedIndexChangedHandler()

        Dim _blnEmployBasisVisible1 As Boolean = True
        Dim _blnEmployBasisVisible2 As Boolean = True
        Dim _blnEmployVisible1 As Boolean = True
        Dim _blnEmployVisible2 As Boolean = True
        Dim _blnRankVisible1 As Boolean = True
        Dim _blnRankVisible2 As Boolean = True
        Dim _strBasis1 As String = Nothing
        Dim _strBasis2 As String = Nothing

        ' Ticking Employed clears the basis only while the user is in lstEmploy1 on the Employed
        ' item. Otherwise the current choice stays, so a reload or a change from the other list
        ' keeps the saved basis.
        If GlobalApp.CheckListItemIsChecked(Me.lstEmploy1, "Employed", False) Then
            If (Me.ActiveControl Is Me.lstEmploy1) AndAlso (Me.lstEmploy1.SelectedIndex = Me.lstEmploy1.FindStringExact("Employed")) Then
                _strBasis1 = ""
            End If
        Else
            _strBasis1 = String.Empty
            _blnEmployBasisVisible1 = False
        End If

        ' Checked after the Employed test so it overrides it. For example, ticking only Self
        ' Employed first sets String.Empty and hides the basis, then sets "Contract", which is
        ' still written to the hidden combo.
        If GlobalApp.CheckListItemIsChecked(Me.lstEmploy1, "Self Employed", True) Then
            _strBasis1 = "Contract"
        End If

        ' The occupation field's visibility follows the employer fields, so an applicant with
        ' neither status ticked hides both.
        _blnEmployVisible1 = GlobalApp.CheckListItemIsChecked(Me.lstEmploy1, "Employed", False) _
            Or GlobalApp.CheckListItemIsChecked(Me.lstEmploy1, "Self Employed", False)

        _blnRankVisible1 = _blnEmployVisible1

        '//Reset visibility for some controls on the page, date and employed address for redemption
        If LanvalorFactFindType = Lanvalor.FactFindType.ProtectionOnly Then
            ' For ProtectionOnly, the employer name, address button, start date and basis are
            ' hidden whatever is ticked.
            _blnEmployVisible1 = False
            _blnEmployBasisVisible1 = False
            ' Occupation stays mandatory for ProtectionOnly, so it is kept visible even when no status
            ' is ticked.
            _blnRankVisible1 = _blnRankVisible1 Or Me.lstEmploy1.CheckedIndices.Count = 0
        End If

        Me.txtEmploy1.Visible = _blnEmployVisible1
        Me.txtEmploy1.Enabled = _blnEmployVisible1
        Me.btnEmploymentAddress1.Visible = _blnEmployVisible1
        Me.dteStarted1.Visible = _blnEmployVisible1

        ' When the employer fields are hidden, both the address alert and the start-date mandatory
        ' flag are cleared.
        If Not _blnEmployVisible1 Then
            MandatoryExtenderEmployment.RemoveExternalAlert(btnEmploymentAddress1, Me, MandatoryExtender.AlertStyle.IconRight)
            SetMandatoryStatus(dteStarted1, Me, False)
        Else
            ' A valid address does not remove an existing alert here; IsComplete does that on its
            ' next evaluation.
            If Not Controller.IsApp1EmploymentAddressValid AndAlso Me.LanvalorFactFindType <> Lanvalor.FactFindType.MortgageLooking Then
                MandatoryExtenderEmployment.AddExternalAlert(btnEmploymentAddress1, Me, MandatoryExtender.AlertStyle.IconRight)
            End If
            ' This applies whenever the employer fields show, for any type, and overrides the
            ' MortgageFound-only rule in InitializeMandatoryStatus.
            SetMandatoryStatus(dteStarted1, Me, True)
        End If

        Me.txtOcc1.Visible = _blnRankVisible1
        Me.txtOcc1.Enabled = _blnRankVisible1

        Me.cboEmpBasis1.Visible = _blnEmployBasisVisible1

        ' On a read-only page the basis combo keeps its current Enabled state, unlike txtEmploy1
        ' and txtOcc1, which are set either way.
        If Not Me.ReadOnly Then
            Me.cboEmpBasis1.Enabled = _blnEmployBasisVisible1
        End If

        ' Applicant 2 follows the same steps but always uses PanelJoint as the container. It runs
        ' even for a single client, because it is not gated on isJoint.
        If GlobalApp.CheckListItemIsChecked(Me.lstEmploy2, "Employed", False) Then
            If (Me.ActiveControl Is Me.lstEmploy2) AndAlso (Me.lstEmploy2.SelectedIndex = Me.lstEmploy2.FindStringExact("Employed")) Then
                _strBasis2 = ""
            End If
        Else
            _strBasis2 = String.Empty
            _blnEmployBasisVisible2 = False
        End If

        If GlobalApp.CheckListItemIsChecked(Me.lstEmploy2, "Self Employed", True) Then
            _strBasis2 = "Contract"
        End If

        _blnEmployVisible2 = GlobalApp.CheckListItemIsChecked(Me.lstEmploy2, "Employed", False) _
            Or GlobalApp.CheckListItemIsChecked(Me.lstEmploy2, "Self Employed", False)
        _blnRankVisible2 = _blnEmployVisible2

        '//Reset visibility for some controls on the page, date and employed address for redemption
        If LanvalorFactFindType = Lanvalor.FactFindType.ProtectionOnly Then
            _blnEmployVisible2 = False
            _blnEmployBasisVisible2 = False
            _blnRankVisible2 = _blnRankVisible2 Or Me.lstEmploy2.CheckedIndices.Count = 0
        End If

        Me.txtEmploy2.Visible = _blnEmployVisible2
        Me.txtEmploy2.Enabled = _blnEmployVisible2
        Me.btnEmploymentAddress2.Visible = _blnEmployVisible2
        Me.dteStarted2.Visible = _blnEmployVisible2

        If Not _blnEmployVisible2 Then
            MandatoryExtenderEmployment.RemoveExternalAlert(btnEmploymentAddress2, PanelJoint, MandatoryExtender.AlertStyle.IconRight)
            SetMandatoryStatus(dteStarted2, PanelJoint, False)
        Else
            If Not Controller.IsApp2EmploymentAddressValid AndAlso Me.LanvalorFactFindType <> Lanvalor.FactFindType.MortgageLooking Then
                MandatoryExtenderEmployment.AddExternalAlert(btnEmploymentAddress2, PanelJoint, MandatoryExtender.AlertStyle.IconRight)
            End If
            SetMandatoryStatus(dteStarted2, PanelJoint, True)
        End If

        Me.txtOcc2.Visible = _blnRankVisible2
        Me.txtOcc2.Enabled = _blnRankVisible2

        Me.cboEmpBasis2.Visible = _blnEmployBasisVisible2

        If Not Me.ReadOnly Then
            Me.cboEmpBasis2.Enabled = _blnEmployBasisVisible2
        End If

        ' The shared labels show if either applicant needs their column. For example, applicant 1
        ' Employed and applicant 2 with nothing ticked still shows Label4 and Label2.
        Me.lblEmploymentBasis.Visible = _blnEmployBasisVisible1 Or _blnEmployBasisVisible2
        Me.Label4.Visible = _blnEmployVisible1 Or _blnEmployVisible2
        Me.Label1.Visible = _blnRankVisible1 Or _blnRankVisible2
        Me.Label2.Visible = _blnEmployVisible1 Or _blnEmployVisible2

        If Not (_strBasis1 Is Nothing) Then
            Me.cboEmpBasis1.SelectedItem = _strBasis1
        End If
        If Not (_strBasis2 Is Nothing) Then
            Me.cboEmpBasis2.SelectedItem = _strBasis2
        End If
        ' The Controller's basis handler runs once if either combo was assigned, even when only
        ' one applicant's basis changed.
        If Not (_strBasis1 Is Nothing) Or Not (_strBasis2 Is Nothing) Then

            Call Controller.EmploymentBasisSelectedIndexChangedHandler()

        End If

        ' Revalidation comes last so that alerts reflect the visibility and mandatory flags
        ' changed above.
        Me.mandatoryExtenderEmploymentControlValidating()

    End Sub

End Class
End Namespace
