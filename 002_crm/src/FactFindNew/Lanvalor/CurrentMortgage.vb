' Adapts the shared current-mortgage fact-find control to three Lanvalor fact-find types
' (protection only, mortgage looking, mortgage found), and that type drives the layout, the
' mandatory fields and how penalty answers are saved. LoadData must store the type first, because
' the layout and mandatory-status setup both branch on it. Two parallel sets of penalty option
' controls exist, and the type decides which set is shown, saved and reloaded. IsComplete combines
' the mandatory extender's check of the mortgage on screen with a field-by-field check of every
' other mortgage's stored rows. Saving writes a change-history entry when a penalty answer moves
' from yes to no or the penalty amount text changes.
Namespace FactFindNew.Lanvalor
Partial Public Class CurrentMortgage
    Inherits crm.FactFindNew.CurrentMortgage

    ''' <summary>
    ''' Backing field for LanvalorFactFindType; every type-specific branch in this class reads it
    ''' through the property.
    ''' </summary>
    Private _objLanvalorFactfindType As FactFindType

    ''' <summary>
    ''' Declared Overloads, so it sits alongside any same-named base member rather than replacing
    ''' it; set by LoadData before any layout work.
    ''' </summary>
    Public Overloads Property LanvalorFactFindType() As FactFindType
        Get
            Return _objLanvalorFactfindType
        End Get
        Set(ByVal value As FactFindType)
            _objLanvalorFactfindType = value
        End Set
    End Property

    ''' <summary>
    ''' The mortgage on screen is judged by the extender's validation of its controls, while the
    ''' others in the list are judged from their stored rows, because only one mortgage is bound to
    ''' the controls at a time.
    ''' </summary>
    Friend Overrides ReadOnly Property IsComplete() As Boolean
        Get
            ' ValidateAll must run before IsValid so the result reflects the controls' current
            ' values.
            mandatoryExtenderCurrentMortgage.ValidateAll()
            If Not mandatoryExtenderCurrentMortgage.IsValid() Then Return False

            ' With no other mortgages in the list this check passes, so completeness then rests on
            ' the extender alone.
            If Not AllCurrentMortgagesAreComplete() Then Return False

            Return True
        End Get
    End Property


    ''' <summary>
    ''' Walks the mortgage selector's items, and the first incomplete stored mortgage stops the loop
    ''' with False.
    ''' </summary>
    Private Function AllCurrentMortgagesAreComplete(Optional ByVal ExcludeCurrent As Boolean = True) As Boolean
        For Each O As crm.FactFindNew.CurrentMortgage.KeyTextItem In cboCurrentMortgage.Items
            ' Skips the mortgage currently loaded, which the extender has already validated from
            ' the live controls.
            If O.Key <> m_CurrMortgageID Then
                If Not CurrentMortgagesIsComplete(O.Key) Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns False at the first mandatory field found null or blank, else True; a field is tested
    ''' only when its control is marked mandatory, so for MortgageLooking only lender, holders and
    ''' the penalties answer are enforced, as set in InitializeMandatoryStatus.
    ''' </summary>
    Private Function CurrentMortgagesIsComplete(ByVal ID As String) As Boolean
        Dim ret As Boolean = False

        Dim oRow As crmDBA.ClientDataSet.MortgageDetailsRow

        ' Provider, holder, payment and benefit end date live on the client product row; the rest
        ' come from the mortgage details row looked up below with the same client ref and ID.
        Dim pRow As crmDBA.ClientDataSet.ClientProductsRow = m_ClientData.DB.ClientProducts.FindByClientRefID(m_ClientData.ClientRef, ID)

        ' Text fields count as missing when null or only whitespace; numeric and date fields are
        ' tested for null only.
        If mandatoryExtenderCurrentMortgage.GetMandatory(cboLender) Then
            If pRow.IsProviderNull Then Return ret
            If pRow.Provider.Trim = String.Empty Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(Holders) Then
            If pRow.IsHolderNull Then Return ret
            If pRow.Holder.Trim = String.Empty Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(txtMonthlyPay) Then
            If pRow.IsPaymentNull Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(txtRateEndDate) Then
            If pRow.IsBenefitEndDateNull Then Return ret
        End If

        oRow = m_ClientData.DB.MortgageDetails.FindByClientRefID(m_ClientData.ClientRef, ID)

        ' Each type keeps its penalties answer in a different option control, so the mandatory
        ' flag is read from the control that type displays, though both write to ERP_Applicable.
        If Me.LanvalorFactFindType = FactFindType.MortgageFound Then
            If mandatoryExtenderCurrentMortgage.GetMandatory(optPenalties) Then
                If oRow.IsERP_ApplicableNull Then Return ret
                If oRow.ERP_Applicable.Trim = String.Empty Then Return ret
            End If
        End If

        If Me.LanvalorFactFindType = FactFindType.MortgageLooking Then
            If mandatoryExtenderCurrentMortgage.GetMandatory(optPenaltiesLanvalor) Then
                If oRow.IsERP_ApplicableNull Then Return ret
                If oRow.ERP_Applicable.Trim = String.Empty Then Return ret
            End If
        End If

        ' Penalty follow-up fields are required only when the stored answer is "yes" after
        ' trimming and lowercasing, so "Yes " also counts as yes.
        If oRow.ERP_Applicable.Trim.ToLower = "yes" Then
            If mandatoryExtenderCurrentMortgage.GetMandatory(optPayPenalties) Then
                If oRow.IsERP_Prepared_To_PayNull Then Return ret
                If oRow.ERP_Prepared_To_Pay.Trim = String.Empty Then Return ret
            End If

            If mandatoryExtenderCurrentMortgage.GetMandatory(txtPenaltiesAmountLanvalor) Then
                If oRow.IsERP_DetailsNull Then Return ret
                If oRow.ERP_Details.Trim = String.Empty Then Return ret
            End If

            If mandatoryExtenderCurrentMortgage.GetMandatory(dteERCEndDate) Then
                If oRow.IsTieInEndDateNull Then Return ret
            End If
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(txtOutstandLoan) Then
            If oRow.IsLoan_AmountNull Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(txtTerm) Then
            If oRow.IsTermNull Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(txtRate) Then
            If oRow.IsCurrentRateNull Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(RateType) Then
            If oRow.IsRateTypeNull Then Return ret
            If oRow.RateType.Trim = String.Empty Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(txtPrice) Then
            If oRow.IsValuationNull Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(Portable) Then
            If oRow.IsPortableNull Then Return ret
            If oRow.Portable.Trim = String.Empty Then Return ret
        End If

        If mandatoryExtenderCurrentMortgage.GetMandatory(RepaymentType) Then
            If oRow.IsRepayment_MethodNull Then Return ret
            If oRow.Repayment_Method.Trim = String.Empty Then Return ret
        End If

        ' Any method other than "repayment", for example "Interest Only", makes the interest-only
        ' amount, repayment vehicle and keep-vehicle answers subject to their mandatory checks.
        If oRow.Repayment_Method.Trim.ToLower <> "repayment" Then
            If mandatoryExtenderCurrentMortgage.GetMandatory(txtInterrestOnly) Then
                If oRow.IsInterestOnly_AmountNull Then Return ret
            End If
            If mandatoryExtenderCurrentMortgage.GetMandatory(cboRepayVehicle) Then
                If oRow.IsRepayment_VehicleNull Then Return ret
                If oRow.Repayment_Vehicle.Trim = String.Empty Then Return ret
            End If
            If mandatoryExtenderCurrentMortgage.GetMandatory(optKeepRepayVech) Then
                If oRow.IsKeepRepayVehicleOnNewMortNull Then Return ret
                If oRow.KeepRepayVehicleOnNewMort.Trim = String.Empty Then Return ret
            End If
        End If

        Return True
    End Function

    Public Overrides Sub LoadData(ByRef pobjClientData As crmDBA.Client, pobjLanvalorFactFindType As FactFindType)
        ' Set first because InitialiseCurrentMortgageControl and InitializeMandatoryStatus both
        ' branch on this value.
        Me.LanvalorFactFindType = pobjLanvalorFactFindType
        MyBase.LoadData(pobjClientData)
        InitialiseCurrentMortgageControl()
        InitializeMandatoryStatus()
    End Sub

    ''' <summary>
    ''' Applies labels and visibility common to all Lanvalor types, then the type-specific layout.
    ''' </summary>
    Protected Overrides Sub InitialiseCurrentMortgageControl()
        Label3.Visible = False
        txtAccountNo.Visible = False

        Label22.Text = "Would you consider paying these if you transfer / repay your current mortgage?"
        Label9.Text = "When does rate end"

        ' ProtectionOnly disables the mortgage detail and penalty controls but leaves them
        ' visible.
        If Me.LanvalorFactFindType = FactFindType.ProtectionOnly _
            Then SetLanvalorMortgageProtectionOnly()

        ' Only one of the Looking or Found layouts is applied, choosing which pair of penalty
        ' option controls is visible.
        If Me.LanvalorFactFindType = FactFindType.MortgageLooking Then SetLanvalorMortgageLooking() _
            Else If Me.LanvalorFactFindType = FactFindType.MortgageFound Then SetLanvalorMortgageFound()

        AddressDetailsButton.Visible = False
    End Sub

    ''' <summary>
    ''' Does nothing until client data is loaded, so it must be called after the base LoadData.
    ''' </summary>
    Protected Overrides Sub InitializeMandatoryStatus()
        If Not m_ClientData Is Nothing Then
            ' Both penalty option controls are made mandatory; the one hidden for the current type
            ' still carries the flag.
            If Not Me.LanvalorFactFindType = FactFindType.ProtectionOnly Then
                SetMandatoryStatus(cboLender, ExistMortPanel, True)
                SetMandatoryStatus(Holders, ExistMortPanel, True)
                SetMandatoryStatus(optPenaltiesLanvalor, ExistMortPanel, True)
                SetMandatoryStatus(optPenalties, ExistMortPanel, True)
            End If

            ' Only MortgageFound requires the full set of loan, rate, penalty and repayment
            ' details.
            If Me.LanvalorFactFindType = FactFindType.MortgageFound Then
                SetMandatoryStatus(optPayPenalties, pnlPenalties, True)
                SetMandatoryStatus(txtOutstandLoan, ExistMortPanel, True)
                SetMandatoryStatus(txtTerm, ExistMortPanel, True)
                SetMandatoryStatus(txtRate, ExistMortPanel, True)
                SetMandatoryStatus(txtMonthlyPay, ExistMortPanel, True)
                SetMandatoryStatus(RateType, ExistMortPanel, True)
                SetMandatoryStatus(txtRateEndDate, ExistMortPanel, True)

                SetMandatoryStatus(txtPenaltiesAmountLanvalor, pnlPenalties, True)

                SetMandatoryStatus(dteERCEndDate, pnlPenalties, True)

                SetMandatoryStatus(txtPrice, ExistMortPanel, True)
                SetMandatoryStatus(Portable, ExistMortPanel, True)
                SetMandatoryStatus(RepaymentType, ExistMortPanel, True)
                SetMandatoryStatus(txtInterrestOnly, GroupInterestOnly, True)
                SetMandatoryStatus(lblRepaymentAmount, GroupInterestOnly, True)
                SetMandatoryStatus(cboRepayVehicle, GroupInterestOnly, True)
                SetMandatoryStatus(optKeepRepayVech, GroupInterestOnly, True)
            End If
        End If

    End Sub

    Public Overrides Sub SaveMortgage()
        ' The base save runs first, so the Lanvalor penalty values below are written to the record
        ' after it.
        MyBase.SaveMortgage()


        Dim salesRow As crmDBA.ClientDataSet.SalesInfoRow
        salesRow = m_ClientData.CurrentSalesInfoRow

        ' With no mortgage selected there is no record to update, so nothing more is saved.
        If m_CurrMortgageID Is Nothing Then Return

        If Me.LanvalorFactFindType = FactFindType.MortgageLooking Then
            ' History is written only for a yes-to-no change: the stored value is compared
            ' case-insensitively with the control's yes string before the new value overwrites it.
            If (Not salesRow Is Nothing) AndAlso _
                (Not m_cMortgageRec.IsERP_ApplicableNull AndAlso String.Compare(m_cMortgageRec.ERP_Applicable, optPenaltiesLanvalor.GetYesString, True) = 0 AndAlso optPenaltiesLanvalor.GetValue = False) Then
                Dim Borrower As String
                ' The borrower is recorded as the Joint or App1 applicant name depending on
                ' whether the client is joint.
                If m_ClientData.isJoint() Then : Borrower = crmDBA.Applicant.Joint.ToString
                Else : Borrower = crmDBA.Applicant.App1.ToString
                End If
                m_ClientData.CreateFactFindChangeHistory(salesRow.UID, "Current Mortgage", Label20.Text, m_cMortgageRec.ERP_Applicable, optPenaltiesLanvalor.GetValueString, Borrower)
            End If
            ' Saved after the history check, because the check needs the old stored value.
            optPenaltiesLanvalor.SaveValue(m_cMortgageRec, "ERP_Applicable")
            optPayPenaltiesLanvalor.SaveValue(m_cMortgageRec, "ERP_Prepared_To_Pay")
        ElseIf Me.LanvalorFactFindType = FactFindType.MortgageFound Then
            If (Not salesRow Is Nothing) AndAlso _
                (Not m_cMortgageRec.IsERP_ApplicableNull AndAlso String.Compare(m_cMortgageRec.ERP_Applicable, optPenalties.GetYesString, True) = 0 AndAlso optPenalties.GetValue = False) Then
                Dim Borrower As String
                If m_ClientData.isJoint() Then : Borrower = crmDBA.Applicant.Joint.ToString
                Else : Borrower = crmDBA.Applicant.App1.ToString
                End If
                m_ClientData.CreateFactFindChangeHistory(salesRow.UID, "Current Mortgage", Label20.Text, m_cMortgageRec.ERP_Applicable, optPenalties.GetValueString, Borrower)
            End If
            optPenalties.SaveValue(m_cMortgageRec, "ERP_Applicable")
            optPayPenalties.SaveValue(m_cMortgageRec, "ERP_Prepared_To_Pay")
        End If

        ' Amount history is written only when a non-empty amount was stored and the new text
        ' differs, so a first entry is not logged.
        If (Not salesRow Is Nothing) AndAlso (Not m_cMortgageRec.IsERP_DetailsNull AndAlso m_cMortgageRec.ERP_Details.Length > 0) Then
            If String.Compare(txtPenaltiesAmountLanvalor.Value.ToString, m_cMortgageRec.ERP_Details, True) <> 0 Then
                Dim Borrower As String
                If m_ClientData.isJoint() Then : Borrower = crmDBA.Applicant.Joint.ToString
                Else : Borrower = crmDBA.Applicant.App1.ToString
                End If
                m_ClientData.CreateFactFindChangeHistory(salesRow.UID, "Current Mortgage", Label21.Text, m_cMortgageRec.ERP_Details, txtPenaltiesAmountLanvalor.Value.ToString, Borrower)
            End If
        End If

        ' The numeric amount is stored as text in ERP_Details, and the selection handler parses it
        ' back to an Integer.
        crmDBA.DataAccess.updateString(m_cMortgageRec, "ERP_Details", txtPenaltiesAmountLanvalor.Value.ToString)
    End Sub

    ''' <summary>
    ''' Registers a control with the extender: icon on the right, applies only to the Lanvalor
    ''' client version, and grouped under the given container.
    ''' </summary>
    Private Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean)
        mandatoryExtenderCurrentMortgage.SetAlertStyle(pobjControl, crm.MandatoryExtender.AlertStyle.IconRight)
        ' Every mandatory control set here applies only to the Lanvalor client
        ' version.
        mandatoryExtenderCurrentMortgage.SetClients(pobjControl, crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor)
        mandatoryExtenderCurrentMortgage.SetContainer(pobjControl, pobjContainer)

        mandatoryExtenderCurrentMortgage.SetMandatory(pobjControl, pblnMandatory)
    End Sub

    ''' <summary>
    ''' The advisory appears only for MortgageFound and is raised when the prepared-to-pay option
    ''' turns true.
    ''' </summary>
    Private Sub ShowNotificationMessage()

        If Me.LanvalorFactFindType = FactFindType.MortgageFound Then
            MessageBox.Show("Please advise your client that they may not recoup all of the penalties from any savings they make on their new mortgage", "Advisory Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Leaves the controls on screen but inactive, so a protection-only fact find cannot edit
    ''' mortgage or penalty details.
    ''' </summary>
    Private Sub SetLanvalorMortgageProtectionOnly()
        Label5.Enabled = False
        txtRate.Enabled = False
        Label6.Enabled = False
        txtMonthlyPay.Enabled = False
        Label8.Enabled = False
        RateType.Enabled = False
        Label9.Enabled = False
        txtRateEndDate.Enabled = False
        pnlPenalties.Enabled = False
        Label19.Enabled = False
        Portable.Enabled = False
        Label7.Enabled = False
        RepaymentType.Enabled = False
        GroupInterestOnly.Enabled = False
        Label20.Enabled = False
        optPenalties.Enabled = False
        optPayPenalties.Enabled = False
        optPayPenaltiesLanvalor.Enabled = False
        optPenaltiesLanvalor.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the Lanvalor penalty option pair and hides the standard pair; the Found layout below
    ''' is the exact mirror.
    ''' </summary>
    Private Sub SetLanvalorMortgageLooking()


        optPenalties.Visible = False
        optPenalties.Enabled = False
        optPayPenalties.Visible = False
        optPayPenalties.Enabled = False

        optPayPenaltiesLanvalor.Visible = True
        optPayPenaltiesLanvalor.Enabled = True
        optPenaltiesLanvalor.Visible = True
        optPenaltiesLanvalor.Enabled = True

    End Sub

    Private Sub SetLanvalorMortgageFound()

        optPenalties.Enabled = True
        optPenalties.Visible = True
        optPayPenalties.Enabled = True
        optPayPenalties.Visible = True

        optPayPenaltiesLanvalor.Enabled = False
        optPayPenaltiesLanvalor.Visible = False
        optPenaltiesLanvalor.Enabled = False
        optPenaltiesLanvalor.Visible = False

    End Sub

    ''' <summary>
    ''' Saves the mortgage being left, then loads the newly selected one and copies its stored
    ''' penalty answers into whichever option pair the type uses.
    ''' </summary>
    Protected Overrides Sub cboCurrentMortgage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Set while the list is being updated, so a programmatic index change does not save or
        ' reload.
        If mUpdatingCurrentMortgageInList Then Return

        ' m_CurrMortgageID still holds the previous mortgage here; VB treats Nothing as equal to
        ' "", so a null ID also skips the save.
        If Not (cboCurrentMortgage.SelectedIndex = -1) And Not (m_CurrMortgageID = "") Then SaveMortgage()

        ' While loading, the outgoing mortgage is still saved but the new selection is not loaded.
        If mLoadingCurrentMortgage Then Return

        ' The Lanvalor amount box always replaces the standard one.
        txtPenaltiesAmount.Visible = False
        txtPenaltiesAmount.Enabled = False
        txtPenaltiesAmountLanvalor.Visible = True
        txtPenaltiesAmountLanvalor.Enabled = True
        ' Updated only after the save above, so SaveMortgage wrote to the previous mortgage.
        m_CurrMortgageID = DirectCast(cboCurrentMortgage.SelectedItem, KeyTextItem).Key

        LoadCurrMortgage()
        If Me.LanvalorFactFindType = FactFindType.MortgageLooking Then
            optPenaltiesLanvalor.Reset()
            optPayPenaltiesLanvalor.Reset()
            optPenaltiesLanvalor.SetValue(m_cMortgageRec.ERP_Applicable)
            optPayPenaltiesLanvalor.SetValue(m_cMortgageRec.ERP_Prepared_To_Pay)
        Else
            If Me.LanvalorFactFindType = FactFindType.MortgageFound Then
                optPenalties.Reset()
                optPayPenalties.Reset()
                ' A stored VB6_DATA_NO answer leaves both Found options in their reset state
                ' instead of setting them.
                If Not m_cMortgageRec.IsERP_ApplicableNull AndAlso m_cMortgageRec.ERP_Applicable = VB6_DATA_NO Then
                    'Do nothing
                Else
                    optPenalties.SetValue(m_cMortgageRec.ERP_Applicable)
                    optPayPenalties.SetValue(m_cMortgageRec.ERP_Prepared_To_Pay)
                End If
            End If
        End If


        ' VB string-to-Integer conversion: "12000" gives 12000, while blank or non-numeric text
        ' raises InvalidCastException and clears the box.
        Try
            txtPenaltiesAmountLanvalor.Value = CType(m_cMortgageRec.ERP_Details, Integer)
        Catch iex As InvalidCastException
            txtPenaltiesAmountLanvalor.Value = Nothing
        Catch ex As Exception
            ' Any other failure is rethrown, keeping the original message and inner exception.
            Throw New Exception(ex.Message, ex)
        End Try

        RaiseEvent_FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Me.Visible keeps the advisory from appearing while the control is not on screen.
    ''' </summary>
    Protected Overrides Sub optPayPenalties_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean)
        If value And Me.Visible Then Me.ShowNotificationMessage()
    End Sub

    ''' <summary>
    ''' Shows or hides the penalty panel and its follow-up fields from the answer text;
    ''' ProtectionOnly ignores the change.
    ''' </summary>
    Protected Overrides Sub optPenaltiesLanvalor_ValueStringChanged(ByVal sender As System.Object, ByVal sValue As String)
        If Not Me.LanvalorFactFindType = FactFindType.ProtectionOnly Then
            ' Exact case-sensitive match, so only "Yes" shows the penalty panel.
            If sValue = "Yes" Then
                pnlPenalties.Visible = True
                pnlPenalties.Enabled = True

                ' Any type other than MortgageLooking reaching here uses the standard
                ' prepared-to-pay option.
                If Me.LanvalorFactFindType = FactFindType.MortgageLooking Then
                    optPayPenaltiesLanvalor.Visible = True
                    optPayPenaltiesLanvalor.Enabled = True
                Else
                    optPayPenalties.Visible = True
                    optPayPenalties.Enabled = True
                End If
                txtPenaltiesAmountLanvalor.Enabled = True
                txtPenaltiesAmountLanvalor.Visible = True
                dteERCEndDate.Visible = True
                dteERCEndDate.Enabled = True
            Else
                pnlPenalties.Visible = False
                pnlPenalties.Enabled = False

                If Me.LanvalorFactFindType = FactFindType.MortgageLooking Then
                    optPayPenaltiesLanvalor.Visible = False
                    optPayPenaltiesLanvalor.Enabled = False
                Else
                    optPayPenalties.Visible = False
                    optPayPenalties.Enabled = False
                End If

                txtPenaltiesAmountLanvalor.Enabled = False
                txtPenaltiesAmountLanvalor.Visible = False
                dteERCEndDate.Visible = False
                dteERCEndDate.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Creates a new existing-mortgage product for the client and selects it, after saving the
    ''' mortgage currently shown.
    ''' </summary>
    Protected Overrides Sub btnCreateExistMort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Confirmation is asked only when the client already has current mortgages.
        If m_ClientData.GetCurrentMort.Length > 0 Then
            If crmDBA.DataAccess.MsgBox("Are you sure you wish to add an additional existing mortgage?", MsgBoxStyle.YesNo, "Confirm Add Mortgage") = vbNo Then
                Return
            End If
        End If

        cboCurrentMortgage.Visible = True
        cboCurrentMortgage.Enabled = True
        ExistMortPanel.Visible = True

        ' Saves the mortgage on screen before a new one is created and the selection moves.
        SaveMortgage()

        Dim pProductRow As crmDBA.ClientDataSet.ffExistingProductsRow
        Dim strClientProductID As String
        ' The new product ID links the existing-products row created next.
        strClientProductID = m_ClientData.CreateProduct("Mortgage", True, True, "Enquiry")
        pProductRow = m_ClientData.CreateffExistingProductsRow(strClientProductID)

        PopulateCurrentMortgageList()

        ' Selects the last list item, and the selection handler then saves and loads it.
        cboCurrentMortgage.SelectedIndex = cboCurrentMortgage.Items.Count - 1

        If Me.LanvalorFactFindType = FactFindType.MortgageLooking Then
            optPayPenaltiesLanvalor.Reset()
            optPenaltiesLanvalor.Reset()
        End If

        cboCurrentMortgage.SelectedIndex = cboCurrentMortgage.Items.Count - 1
        EnableDisableExistingProductButtons()

        RaiseEvent_FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' This handler shows or hides txtPenaltiesAmount, not txtPenaltiesAmountLanvalor.
    ''' </summary>
    Protected Overrides Sub optPenalties_ValueChanged(ByVal sender As System.Object, ByVal value As Boolean)
        ' Toggles the standard penalty controls from the Found penalties answer; the amount box is
        ' only enabled or disabled here because the selection handler has already hidden it.
        If value Then
            pnlPenalties.Visible = True
            pnlPenalties.Enabled = True
            optPayPenalties.Enabled = True
            txtPenaltiesAmount.Enabled = True
            dteERCEndDate.Enabled = True
        Else
            pnlPenalties.Visible = False
            pnlPenalties.Enabled = False
            optPayPenalties.Enabled = False
            txtPenaltiesAmount.Enabled = False
            dteERCEndDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Passes extender validation on to the fact-find event so completeness is re-evaluated.
    ''' </summary>
    Protected Overrides Sub mandatoryExtenderCurrentMortgage_ControlValidating()
        RaiseEvent_FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' The repayment vehicle box is editable only when the client is not read-only.
    ''' </summary>
    Private Sub CurrentMortgage_Load1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not m_ClientData Is Nothing Then
            Me.cboRepayVehicle.Enabled = Not m_ClientData.ClientReadOnly
        End If

    End Sub
End Class
End Namespace
