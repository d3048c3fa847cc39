' Handles closing a product's work and its commission tab. CloseWork checks the fields for the
' product type, runs the advice, date-of-birth, commission and compliance checks when the work is
' finished, then stamps the completion time on m_ProductRec and the work list. LoadCommissionTab
' copies advisor, introducer, split and payment values from m_ProductRec into the controls, edit
' handlers recompute shares through CalcCommis, and SaveCommissionTab writes the controls and
' commission totals back. CalcCommis reads m_TotalCommisSplit, _TotalCommisGross and _ClientFee,
' and writes m_TotalCommisFirm, which SaveCommissionTab stores. New or opened commission rows are
' edited in a ComsDetail dialog, and RefreshComms runs after it closes.
#Region " Imports "

Imports System.Drawing
Imports crmDBA
Imports crmDBA.ClientDataSet
Imports GalnoRix.TheKey.Client.UI.UserControls.CustomGrid

#End Region

Partial Public Class ProductDetail
    Inherits System.Windows.Forms.Form

#Region "Methods for this tab"



    ''' <summary>
    ''' checkDetails becomes True only when the work counts as finished: a completion date for
    ''' Mortgage or Loan, or an effective date for Insurance or Investment. Every Exit Sub before
    ''' the completion stamp leaves the work open.
    ''' </summary>
    Private Sub CloseWork()

        Dim checkDetails As Boolean = False

        Select Case TypeList.Text
            Case "Mortgage", "Loan"
                If CompletDate.Text = "" Then
                    'no completion date 
                    If AppDate.CheckDate() Or txtOffered.CheckDate() Or txtExchange.CheckDate() Then
                        If MsgBox("Are you sure you wish to close this work as not complete?", vbOKCancel, "No completion date entered", False) <> MsgBoxResult.Ok Then Exit Sub
                    End If
                Else

                    ' Val returns 0 for blank or non-numeric text, so an empty LTV blocks closing,
                    ' while "75%" reads as 75 and passes.
                    If Val(LTV.Text) = 0 Then
                        MsgBox("Please enter mortgage LTV", MsgBoxStyle.Information, "The Key", False)
                        Exit Sub
                    End If

                    'need to check for compliance now
                    If GlobalApp.User.GetValue("ComplianceMort10", "") = "True" And txtOffPanel.Text = "" Then
                        MsgBox("Please enter if the lender choosen is off panel", MsgBoxStyle.Information, "Application Tab Data", False)
                        Exit Sub
                    End If

                    checkDetails = True
                End If
            Case "Insurance"
                If InsSum.Effective.Text = "" Then
                    'no start date 
                    If InsSum.AppDate.CheckDate() Then
                        If MsgBox("Are you sure you wish to close this work as not started?", vbOKCancel, "No start date entered", False) <> MsgBoxResult.Ok Then Exit Sub
                    End If
                Else
                    If InsReplacesPolicy.ProductID = "" Then
                        MsgBox("Please enter if this policy is a replacement", MsgBoxStyle.Information, "Insurance Details", False)
                        Exit Sub
                    End If

                    checkDetails = True
                End If

            ' Investment has no prompt, so with no effective date it closes straight away without
            ' the detail checks.
            Case "Investment"
                If InvestmentDetail.InvSum.Effective.Text <> "" Then
                    checkDetails = True
                End If

        End Select

        If checkDetails Then

            'Advice
            If AdviceGiven.Text = "" Then
                MsgBox("Please enter if advice was given (see Compliance tab)", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End If

            'DOB must be entered here
            If GlobalApp.ClientData.DB.Client(0).IsDOB_1Null Then
                MsgBox("Please enter clients DOB)", MsgBoxStyle.Information, "The Key", False)
                Exit Sub
            End If

            'check if any commis entered
            If m_TotalCommis = 0 Then
                If MsgBox("No commission data has been entered, Would you like to enter some now?", vbYesNo, "Close Work", False) = MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If

            'if set up to check then set flag as product files on close
            If GlobalApp.User.GetValue("ComplianceCheckWhen", "") = "Completion" Then

                'check the flags now
                If ProductDetail_Func.DoFlagCheck(TypeList.Text, m_ProductRec, Me, False) Then
                    'flag the product as failing compliance checks to be audited
                    MarkProductforAudit()
                End If

            End If

        End If


        ' The same timestamp is passed to the work list so both record an identical completion
        ' time.
        m_ProductRec.NewBusinessComplete = Now
        WorkList.SetComplete(m_ProductRec.NewBusinessComplete)
        WorkList.RefreshAdmin(False)

        'save the reason for closing
        DataAccess.updateString(m_ProductRec, "ReasonForClosing", WorkList.ReasonForClosing.Text)

    End Sub

    ''' <summary>
    ''' The row count guard stops CurrentCell being read on an empty grid; the whole row is selected
    ''' and focus moves to the Open button.
    ''' </summary>
    Private Sub ComsGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComsGrid.CurrentCellChanged
        If ComsGrid.VisibleRowCount > 0 Then
            ComsGrid.Select(ComsGrid.CurrentCell.RowNumber)
            OpenCom.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Setting the split and payment boxes fires their TextChanged handlers, so CalcCommis runs
    ''' with partly loaded values; the final call recomputes once every box is filled.
    ''' </summary>
    Private Sub LoadCommissionTab()

        'commissions
        RefreshComms()

        'advisors
        GlobalApp.User.FillCombo(Advisor, True, m_ProductRec.Advisor, False, False, False, False, False)
        GlobalApp.User.FillCombo(Advisor2, True, m_ProductRec.Advisor2, False, False, False, False, False)

        Introducer.ContactRef = m_ProductRec.Introducer
        Introducer.ProductID = m_ProductID

        If Not m_ProductRec.IsAdvisor_SplitNull Then AdvisorSplit.Text = m_ProductRec.Advisor_Split
        If Not m_ProductRec.IsAdvisor1_PaymentNull Then txtAdvisor1Payment.Text = m_ProductRec.Advisor1_Payment
        If Not m_ProductRec.IsAdvisor2_SplitNull Then Advisor2Split.Text = m_ProductRec.Advisor2_Split
        If Not m_ProductRec.IsAdvisor2_PaymentNull Then txtAdvisor2Payment.Text = m_ProductRec.Advisor2_Payment

        If Not m_ProductRec.IsIntroducer_SplitNull Then IntroSplit.Text = m_ProductRec.Introducer_Split
        If Not m_ProductRec.IsIntroducer_PaymentNull Then txtIntroAmount.Text = m_ProductRec.Introducer_Payment
        If Not m_ProductRec.IsIntroductionGradeNull Then txtIntroGrade.Text = m_ProductRec.IntroductionGrade

        CalcCommis()

    End Sub

    ''' <summary>
    ''' Copies the chosen introducer's default split and amount; the resulting TextChanged events
    ''' recalculate the shares.
    ''' </summary>
    Private Sub Introducer_Contact_Changed() Handles Introducer.Contact_Changed
        IntroSplit.Text = Introducer.CommisSplit
        txtIntroAmount.Text = Introducer.CommisAmount
    End Sub

    ''' <summary>
    ''' Split values are saved only when numeric, while payments and the grade pass their raw text
    ''' to updateNumeric.
    ''' </summary>
    Private Sub SaveCommissionTab()

        'save the advisor
        If m_ProductRec.Advisor <> GlobalApp.User.FindUserByName(Advisor.Text) Then m_ProductRec.Advisor = GlobalApp.User.FindUserByName(Advisor.Text)
        DataAccess.updateString(m_ProductRec, "Advisor2", GlobalApp.User.FindUserByName(Advisor2.Text))

        If IsNumeric(AdvisorSplit.ValueAsDecimal) Then DataAccess.updateString(m_ProductRec, "Advisor_Split", AdvisorSplit.ValueAsDecimal.ToString)
        DataAccess.updateNumeric(m_ProductRec, "Advisor1_Payment", txtAdvisor1Payment.Text)
        If IsNumeric(Advisor2Split.ValueAsDecimal) Then DataAccess.updateString(m_ProductRec, "Advisor2_Split", Advisor2Split.ValueAsDecimal.ToString)
        DataAccess.updateNumeric(m_ProductRec, "Advisor2_Payment", txtAdvisor2Payment.Text)

        If IsNumeric(IntroSplit.ValueAsDecimal) Then DataAccess.updateString(m_ProductRec, "Introducer_Split", IntroSplit.ValueAsDecimal.ToString)
        If IsNumeric(txtIntroAmount.ValueAsDecimal) Then DataAccess.updateString(m_ProductRec, "Introducer_Payment", txtIntroAmount.ValueAsDecimal.ToString)

        DataAccess.updateNumeric(m_ProductRec, "CommissionAmount", m_TotalCommis.ToString)
        DataAccess.updateNumeric(m_ProductRec, "Commission_Retained", m_TotalCommisFirm.ToString)

        DataAccess.updateNumeric(m_ProductRec, "GrossCommission", _TotalCommisGross.ToString)
        DataAccess.updateString(m_ProductRec, "Introducer", Introducer.ContactRef)

        DataAccess.updateNumeric(m_ProductRec, "IntroductionGrade", txtIntroGrade.Text)

    End Sub

    ''' <summary>
    ''' CreateCommission adds the row before the dialog opens; on Cancel the row is rejected if it
    ''' is still in the Added state, so an abandoned new commission disappears.
    ''' </summary>
    Private Sub NewCom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewCom.Click
        Dim NewComID As String
        NewComID = GlobalApp.ClientData.CreateCommission(m_ProductID, 0, "")
        Dim comForm As New ComsDetail(m_ProductID, NewComID, LoanAmount.GetInteger)
        If comForm.ShowDialog() = DialogResult.Cancel Then
            'if the comms row is added then remove
            If comForm.m_CommsRec.RowState = DataRowState.Added Then comForm.m_CommsRec.RejectChanges()
        End If

        RefreshComms()
    End Sub

    Private Sub OpenCom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenCom.Click
        OpenCommission()
    End Sub
    Private Sub ComsGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComsGrid.DoubleClick
        OpenCommission()
    End Sub
    Private Sub OpenCommission()
        'get the selected row
        Dim ComID As String
        ' Reading the current row throws when nothing is selected, which the catch turns into a
        ' prompt; column 0 holds the commission ID passed to the dialog.
        Try
            ComID = ComsGrid.Item(ComsGrid.CurrentCell.RowNumber, 0)
        Catch ex As Exception
            MsgBox("Please select an item from the list", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End Try

        Dim f As New ComsDetail(m_ProductID, ComID, LoanAmount.GetInteger)
        f.ShowDialog()
        RefreshComms()
    End Sub

    ''' <summary>
    ''' With a zero split total the labels and m_TotalCommisFirm keep their last values. Example:
    ''' split total 1000, gross 1200, fee 50; advisor 40% on net is 400, advisor 2 at 10% on gross
    ''' with a 20 payment is 140, introducer 0, so the firm keeps 1000 - 540 + 50 = 510.
    ''' </summary>
    Private Sub CalcCommis()
        'calculate the commission amount
        If m_TotalCommisSplit = 0 Then Exit Sub

        Dim advisorShare As Decimal = CalculateCommisionItem(AdvisorSplit.GetDecimal, txtAdvisor1Payment.GetDecimal, Advisor.Text)
        Dim advisor2Share As Decimal = CalculateCommisionItem(Advisor2Split.GetDecimal, txtAdvisor2Payment.GetDecimal, Advisor2.Text)
        Dim introducerShare As Decimal = CalculateCommisionItem(IntroSplit.GetDecimal, txtIntroAmount.GetDecimal, Introducer.Text)

        m_TotalCommisFirm = m_TotalCommisSplit - (advisorShare + advisor2Share + introducerShare) + _ClientFee

        ' The firm total uses a fixed "#.00" pattern after a literal pound sign, while the payee
        ' labels use the culture's currency format.
        lblRemainTot.Text = "%  (£" & m_TotalCommisFirm.ToString("#.00") & ")"
        lblAdvisorTot.Text = "%  (" & advisorShare.ToString("c") & ")"
        Me.Label23.Text = "%  (" & advisor2Share.ToString("c") & ")"
        lblIntroTot.Text = "%  (" & introducerShare.ToString("c") & ")"

        'lock down the intro side for p1
        If GlobalApp.User.UserSettings.GetCDversion = CDversion.Cobalt Then
            txtIntroAmount.Enabled = False 'p1 fix 
            IntroSplit.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' value is a display name looked up as a user. A Gross basis takes the percentage of
    ''' _TotalCommisGross, and any other basis or an unmatched name takes it of m_TotalCommisSplit,
    ''' with the fixed payment added. Example: split 25, payment 10, net total 800 gives 10 + 200 =
    ''' 210.
    ''' </summary>
    Private Function CalculateCommisionItem(ByVal split As Decimal, ByVal payment As Decimal, ByVal value As String) As Decimal
        Dim total As Decimal = payment
        'see if the user is paid of gross
        Dim u As crmDBA.UserData.UsersRow = GlobalApp.User.GetUserByName(value)
        If Not IsNothing(u) AndAlso u.Commission_SplitBasis = "Gross" Then
            total += (split / 100) * _TotalCommisGross
        Else
            total += ((split / 100) * m_TotalCommisSplit)

        End If

        Return total

    End Function

    ''' <summary>
    ''' Each split box recomputes every share, since the firm's remainder depends on all three.
    ''' </summary>
    Private Sub AdvisorSplit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvisorSplit.TextChanged
        CalcCommis()
    End Sub
    Private Sub IntroSplit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IntroSplit.TextChanged
        CalcCommis()
    End Sub

    Private Sub Advisor2Split_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Advisor2Split.TextChanged
        CalcCommis()
    End Sub

    ''' <summary>
    ''' A payee's share also depends on the fixed payment and, through the basis, on the advisor.
    ''' </summary>
    Private Sub Payment_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdvisor1Payment.TextChanged, txtAdvisor2Payment.TextChanged, txtIntroAmount.TextChanged, Advisor.SelectedIndexChanged, Advisor2.SelectedIndexChanged
        CalcCommis()
    End Sub

#End Region

#Region " Windows Form Designer generated code "

#End Region

End Class
