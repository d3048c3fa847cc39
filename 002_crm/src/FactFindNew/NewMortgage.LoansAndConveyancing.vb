' Loans and conveyancing handlers of the new-mortgage control. The two integration buttons build
' client information from the current client plus the form's loan amount, term and house price,
' then pass it to the global integration runner. Other handlers show or hide the interest-only
' amount with the repayment method, and set whether the deposit source is mandatory from the
' deposit, then raise the validating event.
Imports crmLinks
Imports GalnoRix.Intergration
Imports crm.SharedFunctions
Imports crmDBA
Namespace FactFindNew
Partial Public Class NewMortgage
    Inherits System.Windows.Forms.UserControl

    Private Sub ButtonSecureLoans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSecureLoans.Click

        ' Disabled while the integration runs so the same request cannot be started twice; it is
        ' re-enabled after the call returns.
        Me.ButtonSecureLoans.Enabled = False

        Dim objPClient As New ClientInformation

        Dim holder As eClientInfoHolderInfo
            ' Joint clients are sent as a joint holder, all others as a single client; the holder
            ' is passed to CreateClients.
            If m_ClientData.isJoint Then
                holder = eClientInfoHolderInfo.Joint
            Else
                holder = eClientInfoHolderInfo.Client
            End If

            objPClient = crmLinks.Integrations.CreateClients(m_ClientData, holder)

        objPClient.Mortgage.LoanAmount = numLoanAmount.GetInteger()
        objPClient.Mortgage.CoverPeriodTerm = New GalnoRix.Intergration.MonthsYears(0, numTerm.GetInteger)

       

        crm.GlobalApp.ExecuteIntegration(m_ClientData, objPClient, eIntegrationType.SecuredLoanDBase)

        Me.ButtonSecureLoans.Enabled = True


    End Sub


    Private Sub SecuredLoans_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecuredLoans.Enter

    End Sub

    Private Sub ComboBoxRepaymentMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxRepaymentMethod.SelectedIndexChanged
        ' The interest-only amount box and its label show only when the method text is exactly
        ' "Part and Part"; any other or empty selection hides both.
        Me.NumberBoxInterestOnlyAmount.Visible = (Me.ComboBoxRepaymentMethod.Text = "Part and Part")
        Me.LabelInterestOnlyAmount.Visible = (Me.ComboBoxRepaymentMethod.Text = "Part and Part")

    End Sub

    Private Sub SetProperyQuestions(ByVal enabledState As Boolean)

        ' Contains is case-sensitive, so only loan types whose text includes "Buy To Let" exactly
        ' have these questions switched; for any other type nothing changes.
        If Me.cboLoanType.Text.Contains("Buy To Let") Then

            OptPropNonStd.Enabled = enabledState
            optSharedOwner.Enabled = enabledState
            optOnlyProp.Enabled = enabledState
            txtExpectedIncome.Enabled = enabledState

        End If

    End Sub


    Private Sub numDeposit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDeposit.ValueChanged
        ' The deposit source is mandatory when the deposit is positive or blank, e.g. 5000 or
        ' empty, and optional only when a value of zero or less is entered.
        If numDeposit.HasValue AndAlso numDeposit.ValueAsDouble > 0 Then
            SetMandatoryStatus(Me.txtDepsitSource, TabPage1, True)
        ElseIf Not numDeposit.HasValue Then
            SetMandatoryStatus(Me.txtDepsitSource, TabPage1, True)
        Else
            SetMandatoryStatus(Me.txtDepsitSource, TabPage1, False)
        End If

        ' Lets listeners recheck the form after the mandatory status changes.
        RaiseEvent FactFindControlValidating()

    End Sub

    Private Sub ButtonConveyancing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonConveyancing.Click

        ' Conveyancing needs a valid property address; without one the user is told and no
        ' integration runs.
        If Not MortProperty.pAddress.IsValid Then
            DataAccess.MsgBox("Please complete Property details.", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End If

        ButtonConveyancing.Enabled = False
        ButtonConveyancing.Text = "Please wait"

        Dim PClient As ClientInformation = GetClientInfoForConvayancing()

        crm.GlobalApp.ExecuteIntegration(m_ClientData, PClient, eIntegrationType.Conveyancing)

        ButtonConveyancing.Text = "Conveyancing"
        ButtonConveyancing.Enabled = True
    End Sub

    Private Function GetClientInfoForConvayancing() As ClientInformation

        Dim objPClient As New ClientInformation

        Dim holder As eClientInfoHolderInfo
        If m_ClientData.isJoint Then
            holder = eClientInfoHolderInfo.Joint
        Else
            holder = eClientInfoHolderInfo.Client
        End If


        objPClient = crmLinks.Integrations.CreateClients(m_ClientData, holder)

        ' The advisor is found from the advisor reference on the client's first row.
        objPClient.Advisor = Integrations.getAdvisor(GlobalApp.User.db.Users.FindByUserRef(Me.m_ClientData.DB.Client(0).Advisor))

        With objPClient.Mortgage
            .PropertyAddress = Integrations.GetAddressData(m_ClientData)

            .HousePrice = numHouseAmount.GetDecimal()
            .Holder = holder
            .LoanAmount = numLoanAmount.GetDecimal()
            ' Sets only the years of the existing cover term, unlike the secured-loan path, which
            ' builds a new term object.
            .CoverPeriodTerm.Years = numTerm.GetInteger()
        End With
        Return objPClient

    End Function

    Public Delegate Sub FactFindControlValidatingEventHandler()

End Class
End Namespace
