' Edits one commitment row of a client's fact find in a form. The constructor stores the client
' and the typed row, fills the holder list, applies the Lanvalor layout and copies the row into
' the controls through BindData. On Load, the form registers the mandatory fields for the current
' version and fact find type, validates them and enables OK only when they pass. Changing the
' commitment type shows or hides fields and, for eCDDorroZa, changes which ones are mandatory.
' SaveData writes the controls back into the same row, and only when a caller invokes it, since
' nothing in this form does.
Imports crmDBA.ClientDataSet
Imports crmDBA.SystemInfo.UserSettings

Namespace FactFindNew
Public Class Commitment

    ''' <summary>
    ''' InitializeComponent must run first because assigning ClientData calls ScreenToReadOnly,
    ''' which works on the controls. BindData runs last so the holder lookup can search the items
    ''' that were just added. The row itself is kept, so SaveData later writes into the caller's row
    ''' object.
    ''' </summary>
    Public Sub New(ByVal pobjClientData As crmDBA.Client, ByRef pobjCommitRow As crmDBA.ClientDataSet.ffCommitmentsRow)
        InitializeComponent()

        ClientData = pobjClientData
        _objCommitRow = pobjCommitRow
        cboComHolder.Items.AddRange(ClientData.GetHolders(False))

        'Version specific: this code can be removed when this version is phased out.
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Lanvalor Then
            ' The Lanvalor list drops this type. The other versions keep it and can treat it as
            ' optional in the eCDDorroZa mandatory switch.
            cboComType.Items.Remove("Rental Agreement")
            lblComMonthsLeft.Text = "Remaining term (months)"
            lblRepayBeforeCompletion.Visible = True
            optRepayBeforeCompletion.Visible = True
        End If

        BindData()
    End Sub

    ''' <summary>
    ''' Only Load reads this value, through InitializeMandatoryStatus. Set it after construction and
    ''' before the form loads, or it has no effect on which fields are mandatory.
    ''' </summary>
    Public Property LanvalorFactFindType As Lanvalor.FactFindType
        Get
            Return _objLanvalorFactfindType
        End Get
        Set(ByVal value As Lanvalor.FactFindType)
            _objLanvalorFactfindType = value
        End Set
    End Property

    Private _objClientData As crmDBA.Client
    ''' <summary>
    ''' Every assignment also runs ScreenToReadOnly, so setting the client applies its read-only
    ''' flag to the screen straight away.
    ''' </summary>
    Private Property ClientData As crmDBA.Client
        Get
            Return _objClientData
        End Get
        Set(ByVal Value As crmDBA.Client)
            _objClientData = Value
            ScreenToReadOnly()
        End Set
    End Property
    Private _objCommitRow As crmDBA.ClientDataSet.ffCommitmentsRow
    Dim _objLanvalorFactfindType As Lanvalor.FactFindType = Nothing

    ''' <summary>
    ''' Runs from Load and replaces the designer's mandatory settings for these controls. Every
    ''' control passed here gets the IconRight alert, scoped to the current version.
    ''' </summary>
    Private Sub InitializeMandatoryStatus()
        'Version specific: this code can be removed when this version is phased out.
        Dim oVersion As eCDversion = GlobalApp.User.UserSettings.GetCDversion

        ' All three branches register cboComType, txtCompany, numPayment and cboComHolder. They
        ' differ in the balance, term and Yes/No fields. Only the Lanvalor branch can register
        ' optRepayBeforeCompletion.
        Select Case oVersion
            Case eCDversion.Lanvalor
                ' Under Lanvalor, a fact find type other than these two registers nothing, so no
                ' field on this screen blocks OK.
                If Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageFound Or _
                   Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageLooking Then
                    SetMandatoryStatus(cboComType, GroupBox1, True, oVersion)
                    SetMandatoryStatus(txtCompany, CommitmentDetailsPanel, True, oVersion)
                    SetMandatoryStatus(numPayment, CommitmentDetailsPanel, True, oVersion)
                    SetMandatoryStatus(cboComHolder, CommitmentDetailsPanel, True, oVersion)
                    SetMandatoryStatus(numMonthsLeft, CommitmentDetailsPanel, True, oVersion)
                End If

                ' Only MortgageFound adds balance and the three Yes/No answers.
                ' MortgageLooking stops at the five fields above.
                If Me.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.MortgageFound Then
                    SetMandatoryStatus(numBalance, CommitmentDetailsPanel, True, oVersion)
                    SetMandatoryStatus(optRepayBeforeCompletion, CommitmentDetailsPanel, True, oVersion)
                    SetMandatoryStatus(optComToBeRepaid, CommitmentDetailsPanel, True, oVersion)
                    SetMandatoryStatus(optComClearBalance, CommitmentDetailsPanel, True, oVersion)
                End If

            ' numMonthsLeft and numBalance are registered here with mandatory False.
            ' cboComType_SelectedIndexChanged can later switch them to True for types outside its
            ' list.
            Case eCDversion.eCDDorroZa
                SetMandatoryStatus(cboComType, GroupBox1, True, oVersion)
                SetMandatoryStatus(txtCompany, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(numPayment, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(cboComHolder, CommitmentDetailsPanel, True, oVersion)
                'Remaining term and amount outstanding are not mandatory in this version.
                SetMandatoryStatus(numMonthsLeft, CommitmentDetailsPanel, False, oVersion)
                SetMandatoryStatus(numBalance, CommitmentDetailsPanel, False, oVersion)
                SetMandatoryStatus(optComToBeRepaid, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(optComClearBalance, CommitmentDetailsPanel, True, oVersion)

            ' Any other version makes all eight fields mandatory, including balance and remaining
            ' term.
            Case Else
                SetMandatoryStatus(cboComType, GroupBox1, True, oVersion)
                SetMandatoryStatus(txtCompany, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(numPayment, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(cboComHolder, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(numMonthsLeft, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(numBalance, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(optComToBeRepaid, CommitmentDetailsPanel, True, oVersion)
                SetMandatoryStatus(optComClearBalance, CommitmentDetailsPanel, True, oVersion)
        End Select


    End Sub
    ''' <summary>
    ''' Each call sets four extender properties for one control, so a later call for the same
    ''' control replaces the earlier settings. The type-change handler relies on this to switch the
    ''' mandatory flag on and off.
    ''' </summary>
    Private Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean, ByVal oVersion As eCDversion)
        MandatoryExtender1.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
        MandatoryExtender1.SetClients(pobjControl, oVersion)
        MandatoryExtender1.SetContainer(pobjControl, pobjContainer)
        MandatoryExtender1.SetMandatory(pobjControl, pblnMandatory)
    End Sub

    ''' <summary>
    ''' This only ever turns read-only on. A client without the flag leaves the controls as they are
    ''' and never switches them back to editable.
    ''' </summary>
    Private Function ScreenToReadOnly() As Boolean
        If ClientData.ClientReadOnly Then
            crm.ScreenUtils.SetReadOnly(True, Me, btnCancel)
        End If
    End Function

    ''' <summary>
    ''' Copies the row into the controls. A description of "Please enter" or an empty one counts as
    ''' blank.
    ''' </summary>
    Private Sub BindData()
        'If there is no data to bind then set status so  to prevent  mandatory check failing
        Dim blnBlank As Boolean = (_objCommitRow.Description = "Please enter" _
                                    Or _objCommitRow.Description = "")

        ' For a blank row, the detail panel is hidden and disabled and no type is selected. The
        ' Yes/No answers further down are also skipped, so they stay unset.
        If blnBlank = True Then
            cboComType.SelectedIndex = -1
            Me.CommitmentDetailsPanel.Visible = False
            Me.CommitmentDetailsPanel.Enabled = False
        Else
            Me.CommitmentDetailsPanel.Visible = True
            Me.CommitmentDetailsPanel.Enabled = True
            'Bind retrieved data
            cboComType.Text = _objCommitRow.Description
        End If

        ' The three numeric fields each load their column, or Nothing when the column is null, so
        ' a null never reaches a typed property getter.
        txtCompany.Text = _objCommitRow.Company
        'Change required to handle centshandler update to convert 0.0 to 0
        If Not _objCommitRow.IsAmount_OutstandingNull Then
            numBalance.Value = CType(_objCommitRow.Amount_Outstanding, Double)
        Else
            numBalance.Value = Nothing
        End If

        If Not _objCommitRow.IsPaymentNull Then
            numPayment.Value = _objCommitRow.Payment
        Else
            numPayment.Value = Nothing
        End If

        If Not _objCommitRow.IsMonths_remainingNull Then
            numMonthsLeft.Value = _objCommitRow.Months_remaining
        Else
            numMonthsLeft.Value = Nothing
        End If

        ' A row with no holder auto-selects the only holder when exactly one exists. With zero or
        ' several holders, none is chosen and the user must pick one.
        If _objCommitRow.IsClientNull Then
            If cboComHolder.Items.Count = 1 Then
                cboComHolder.SelectedIndex = 0
            End If
        Else
            ' FindStringExact matches the whole name, ignoring case, and picks the first hit. It returns
            ' -1 when nothing matches, which leaves no holder selected.
            cboComHolder.SelectedIndex = cboComHolder.FindStringExact(_objCommitRow.Client)
        End If

        ' Each answer loads only when its column is non-null and the row is not blank. The
        ' repay-before-completion answer also needs the Lanvalor version, matching the control
        ' being shown only there.
        If Not _objCommitRow.IsToBeRepaidWithMortgageNull AndAlso Not blnBlank Then optComToBeRepaid.SetValue(_objCommitRow.ToBeRepaidWithMortgage)
        If Not _objCommitRow.IsCC_Repaid_Each_MonthNull AndAlso Not blnBlank Then optComClearBalance.SetValue(_objCommitRow.CC_Repaid_Each_Month)
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Lanvalor AndAlso Not _objCommitRow.IsToBeRepaidBeforeCompletionNull AndAlso Not blnBlank Then optRepayBeforeCompletion.SetValue(_objCommitRow.ToBeRepaidBeforeCompletion)

    End Sub

    ''' <summary>
    ''' The blocks below run in order and set visibility for some of the same controls. For any
    ''' control touched twice, the last block that sets it decides. Once a type is entered, the
    ''' panel is shown and enabled, and nothing here hides it again.
    ''' </summary>
    Private Sub cboComType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboComType.SelectedIndexChanged
        'If  val(cbotype) is not empty then set values.
        If cboComType.Text.Equals(String.Empty) = False Then
            If Me.CommitmentDetailsPanel.Visible = False Then
                Me.CommitmentDetailsPanel.Visible = True
                Me.CommitmentDetailsPanel.Enabled = True
            End If
        End If


        ' These type comparisons are exact and case-sensitive, unlike the lower-cased checks in
        ' SaveData and btnOK_Click.
        If cboComType.Text = "Credit/Store Card" Then
            lblComClearBalance.Visible = True
            optComClearBalance.Visible = True
            optComClearBalance.Enabled = True
            lblComMonthsLeft.Visible = False
            numMonthsLeft.Visible = False
            numMonthsLeft.Enabled = False
        Else
            lblComClearBalance.Visible = False
            optComClearBalance.Visible = False
            optComClearBalance.Enabled = False
            lblComMonthsLeft.Visible = True
            numMonthsLeft.Visible = True
            numMonthsLeft.Enabled = True
        End If

        ' Child Maintenance hides the balance, remaining term, to-be-repaid answer and company
        ' fields. Every other type shows them again.
        If cboComType.Text = "Child Maintenance" Then
            Label4.Visible = False
            numBalance.Visible = False
            numBalance.Enabled = False
            lblComMonthsLeft.Visible = False
            numMonthsLeft.Visible = False
            numMonthsLeft.Enabled = False
            lblComToBeRepaid.Visible = False
            optComToBeRepaid.Visible = False
            optComToBeRepaid.Enabled = False
            lblComToBeRepaid.Visible = False
            Label11.Visible = False
            txtCompany.Visible = False
            txtCompany.Enabled = False
        Else
            Label4.Visible = True
            numBalance.Visible = True
            numBalance.Enabled = True
            lblComMonthsLeft.Visible = True
            numMonthsLeft.Visible = True
            numMonthsLeft.Enabled = True
            lblComToBeRepaid.Visible = True
            optComToBeRepaid.Visible = True
            optComToBeRepaid.Enabled = True
            lblComToBeRepaid.Visible = True
            Label11.Visible = True
            txtCompany.Visible = True
            txtCompany.Enabled = True
        End If

        'Version specific: this code can be removed when this version is phased out.
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Lanvalor Then
            ' Under Lanvalor, the clear-balance answer is shown for three card and agreement
            ' types, not only for Credit/Store Card. This overrides the first block for those
            ' types.
            Select Case cboComType.Text
                Case "Credit/Store Card", "HP Agreement", "Loan Agreement"
                    lblRepayBeforeCompletion.Visible = True
                    optRepayBeforeCompletion.Visible = True
                    optRepayBeforeCompletion.Enabled = True
                    lblComClearBalance.Visible = True
                    optComClearBalance.Visible = True
                    optComClearBalance.Enabled = True
                Case Else
                    lblRepayBeforeCompletion.Visible = False
                    optRepayBeforeCompletion.Visible = False
                    optRepayBeforeCompletion.Enabled = False
                    lblComClearBalance.Visible = False
                    optComClearBalance.Visible = False
                    optComClearBalance.Enabled = False
            End Select
        End If

        ' With eCDDorroZa, balance and remaining term stay optional for the five listed types. Any
        ' other type makes both mandatory, which replaces the False set at Load.
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.eCDDorroZa Then
            Select Case cboComType.Text
                Case "Credit/Store Card", "HP Agreement", "Loan Agreement", "Rental Agreement", "Child Maintenance"
                    SetMandatoryStatus(numMonthsLeft, CommitmentDetailsPanel, False, eCDversion.eCDDorroZa)
                    SetMandatoryStatus(numBalance, CommitmentDetailsPanel, False, eCDversion.eCDDorroZa)
                Case Else
                    SetMandatoryStatus(numMonthsLeft, CommitmentDetailsPanel, True, eCDversion.eCDDorroZa)
                    SetMandatoryStatus(numBalance, CommitmentDetailsPanel, True, eCDversion.eCDDorroZa)
            End Select
        End If

        ' The mandatory flags may have just changed, so every control is checked again against the
        ' new settings.
        MandatoryExtender1.ValidateAll()
    End Sub
    ''' <summary>
    ''' OK is enabled exactly when every registered mandatory control passes. Load also calls this
    ''' directly so the button starts in the right state.
    ''' </summary>
    Friend Sub MandatoryExtender1_ControlValidating() Handles MandatoryExtender1.ControlValidating
        btnOK.Enabled = MandatoryExtender1.IsValid
    End Sub

    ''' <summary>
    ''' Writes the controls back into the row held since construction. Commas are removed before
    ''' IsNumeric, so "1,250.50" is saved as 1250.50. Non-numeric payment text leaves the stored
    ''' payment unchanged.
    ''' </summary>
    Public Sub SaveData()
        Dim objRow As DataRow = _objCommitRow
        crmDBA.DataAccess.updateString(objRow, "Client", cboComHolder.Text)
        crmDBA.DataAccess.updateString(objRow, "Description", cboComType.Text)
        crmDBA.DataAccess.updateString(objRow, "Company", txtCompany.Text)
        If IsNumeric(numPayment.Text.Replace(",", "")) Then crmDBA.DataAccess.updateNumeric(objRow, "Payment", numPayment.Text.Replace(",", ""))

        ' Only eCDDorroZa clears balance and remaining term to null when their boxes are not
        ' numeric. Other versions keep the previous stored value in that case.
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.eCDDorroZa Then
            If IsNumeric(numBalance.Text.Replace(",", "")) Then
                crmDBA.DataAccess.updateNumeric(objRow, "Amount_Outstanding", numBalance.Text.Replace(",", ""))
            ElseIf Not _objCommitRow.IsAmount_OutstandingNull Then
                _objCommitRow.SetAmount_OutstandingNull()
            End If

            If IsNumeric(numMonthsLeft.Text.Replace(",", "")) Then
                crmDBA.DataAccess.updateNumeric(objRow, "Months_remaining", numMonthsLeft.Text.Replace(",", ""))
            ElseIf Not _objCommitRow.IsMonths_remainingNull Then
                _objCommitRow.SetMonths_remainingNull()
            End If
        Else
            If IsNumeric(numBalance.Text.Replace(",", "")) Then crmDBA.DataAccess.updateNumeric(objRow, "Amount_Outstanding", numBalance.Text.Replace(",", ""))
            If IsNumeric(numMonthsLeft.Text.Replace(",", "")) Then crmDBA.DataAccess.updateNumeric(objRow, "Months_remaining", numMonthsLeft.Text.Replace(",", ""))

        End If

        ' For Child Maintenance, ToBeRepaidWithMortgage is always saved as False, whatever the
        ' hidden option holds. For other types, an unanswered option resets the column to null.
        If cboComType.Text.ToLower <> "child maintenance" Then
            If optComToBeRepaid.GetValueString <> String.Empty Then
                crmDBA.DataAccess.updateBoolean(objRow, "ToBeRepaidWithMortgage", optComToBeRepaid.GetValue, True)
            Else
                If Not CType(objRow, crmDBA.ClientDataSet.ffCommitmentsRow).IsToBeRepaidWithMortgageNull Then CType(objRow, crmDBA.ClientDataSet.ffCommitmentsRow).SetToBeRepaidWithMortgageNull()
            End If
        Else
            crmDBA.DataAccess.updateBoolean(objRow, "ToBeRepaidWithMortgage", False, True)
        End If
        ' The clear-balance answer is saved for every type, even when its control is hidden. An
        ' empty answer resets the column to null.
        If optComClearBalance.GetValueString <> String.Empty Then
            crmDBA.DataAccess.updateBoolean(objRow, "CC_Repaid_Each_Month", optComClearBalance.GetValue, True)
        Else
            If Not CType(objRow, crmDBA.ClientDataSet.ffCommitmentsRow).IsCC_Repaid_Each_MonthNull Then CType(objRow, crmDBA.ClientDataSet.ffCommitmentsRow).SetCC_Repaid_Each_MonthNull()
        End If

        'Version specific: this code can be removed when this version is phased out.
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Lanvalor AndAlso cboComType.Text.ToLower <> "child maintenance" Then
            If optRepayBeforeCompletion.GetValueString <> String.Empty Then
                crmDBA.DataAccess.updateBoolean(objRow, "ToBeRepaidBeforeCompletion", optRepayBeforeCompletion.GetValue, True)
            Else
                If Not CType(objRow, crmDBA.ClientDataSet.ffCommitmentsRow).IsToBeRepaidBeforeCompletionNull Then CType(objRow, crmDBA.ClientDataSet.ffCommitmentsRow).SetToBeRepaidBeforeCompletionNull()
            End If
        End If

    End Sub

    ''' <summary>
    ''' This handler only warns. It fires under Lanvalor when the to-be-repaid answer is exactly
    ''' "Yes" and the type is not Child Maintenance. Saving is left to the caller through SaveData.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Version specific: this code can be removed when this version is phased out.
        If GlobalApp.User.UserSettings.GetCDversion = eCDversion.Lanvalor Then
            If optComToBeRepaid.GetValueString = "Yes" And Not cboComType.Text.ToLower = "child maintenance" Then
                MessageBox.Show("Please ensure that you have advised your client(s) that this will become a secured debt and may cost more to repay overall", "Commitment", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The mandatory settings must exist before ValidateAll runs. The handler is then called
    ''' directly so btnOK reflects the result even if validation raised no event.
    ''' </summary>
    Friend Sub Commitment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitializeMandatoryStatus()
        MandatoryExtender1.ValidateAll()
        MandatoryExtender1_ControlValidating()
    End Sub
End Class
End Namespace
