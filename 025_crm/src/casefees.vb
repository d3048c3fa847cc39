' Records a case fee payment for one product. The user chooses paid in or paid out, a type, a
' method and an amount, plus a cheque number for cheques. Every input handler calls ValidateInput,
' which enables OK only when all of these are filled in. On load, paid out can be blocked for
' advisors and the type list is filled from list data. The card button runs a payment integration
' with details built by GetClientInfo, then copies the returned total and result text into the
' amount and notes.
Imports crmLinks

Public Class CaseFees
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set once in the constructor and used only to limit the duplicate-fee check in
    ''' cboType_Validating to this product.
    ''' </summary>
    Private m_ProductID As String

    Sub New(ByVal productId As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_ProductID = productId

    End Sub

    Private Sub cboMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMethod.SelectedIndexChanged
        ' Only the exact text "Cheque" shows the cheque panel; any other method hides it.
        If cboMethod.Text = "Cheque" Then
            PanelCheque.Visible = True
        Else
            PanelCheque.Visible = False
        End If
        ValidateInput()
    End Sub

    Private Sub PaidIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaidIn.CheckedChanged
        chkRecieved.Visible = PaidIn.Checked
        ' VB's And evaluates both sides, so HasIntegrations is called even when PaidIn is
        ' unchecked.
        ButtonTakeCardPayment.Visible = PaidIn.Checked And IntegrationPicker.HasIntegrations(GalnoRix.Intergration.eIntegrationType.CardPayment_TakePayment)
        ValidateInput()
    End Sub

    Private Sub ValidateInput()
        ' Starts disabled so any early Return leaves OK off; for example an amount of "12a" fails
        ' IsNumeric and stops here.
        btnOK.Enabled = False
        If (Not PaidIn.Checked And Not PaidOut.Checked) Then Return
        If Not IsNumeric(txtAmount.Text) Then Return
        If cboType.Text = "" Or cboMethod.Text = "" Then Return
        ' A cheque method also needs a cheque number before OK is enabled.
        If cboMethod.Text = "Cheque" And txtChequeNo.Text = "" Then Return
        btnOK.Enabled = True
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        ValidateInput()
    End Sub

    Private Sub txtChequeNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChequeNo.TextChanged
        ValidateInput()
    End Sub

    Private Sub PaidOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaidOut.CheckedChanged
        ValidateInput()
    End Sub

    Private Sub txtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.TextChanged
        ValidateInput()
    End Sub

    Private Sub CaseFees_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Paid out is disabled only when the user setting is the string "True" and the current
        ' user is an advisor.
        If GlobalApp.User.GetValue("AdvisorCaseAccountsNonPaidOuts", "") = "True" And GlobalApp.CurrentUser.Advisor Then
            PaidOut.Enabled = False
        End If

        ' Repeats the PaidIn_CheckedChanged rule because that handler does not run for the initial
        ' checked state.
        ButtonTakeCardPayment.Visible = PaidIn.Checked And IntegrationPicker.HasIntegrations(GalnoRix.Intergration.eIntegrationType.CardPayment_TakePayment)

        ' Without this list data, the designer's type items are kept.
        If GlobalApp.User.DoesListDataExist("CaseAccountsType") Then
            cboType.Items.Clear()
            cboType.Items.AddRange(GlobalApp.User.GetListRowsByGroupName("CaseAccountsType"))
        End If
    End Sub


    Private Sub ButtonTakeCardPayment_Click(sender As System.Object, e As System.EventArgs) Handles ButtonTakeCardPayment.Click

        GlobalApp.ExecuteIntegration(GlobalApp.ClientData, GetClientInfo(), GalnoRix.Intergration.eIntegrationType.CardPayment_TakePayment)

        Dim sb As New System.Text.StringBuilder

        ' Returns with the amount and notes unchanged when the integration produced no result.
        If Integrations.CardPaymentReturnData Is Nothing Then Exit Sub

        If Integrations.CardPaymentReturnData.PaymentSuccess Then
            ' Double quotes are removed from the authorisation text, and the button is disabled
            ' after a success so the form cannot take a second payment.
            sb.Append(Integrations.CardPaymentReturnData.AuthorisationResponse.Replace("""", "")).AppendLine()
            sb.Append("PaymentValue=").Append(Integrations.CardPaymentReturnData.TotalValue).AppendLine()
            ButtonTakeCardPayment.Enabled = False
        Else
            If Integrations.CardPaymentReturnData.FailureReason IsNot Nothing Then sb.Append("FailureReason=").Append(Integrations.CardPaymentReturnData.FailureReason).AppendLine()
        End If

        ' Runs after both success and failure, so the returned total always replaces the typed
        ' amount.
        txtAmount.Text = Integrations.CardPaymentReturnData.TotalValue
        txtNotes.Text = sb.ToString()
    End Sub


    Private Function GetClientInfo() As GalnoRix.Intergration.ClientInformation
        Dim clientInfo As New GalnoRix.Intergration.ClientInformation

        ' The newly created object is replaced by the one CreateClients returns.
        clientInfo = Integrations.CreateClients(GlobalApp.ClientData, GalnoRix.Intergration.eClientInfoHolderInfo.All)

        With clientInfo
            With .CardPayment
                .CardHolder = GlobalApp.ClientData.DB.Client(0).FirstName_1 & " " & GlobalApp.ClientData.DB.Client(0).Surname_1
                .PaymentType = GalnoRix.Intergration.eCreditCardPaymentType.cctKeyedIn
                .AddressLine1 = GlobalApp.ClientData.DB.Client(0).PresentAddress_Line1_1
                .PostCode = GlobalApp.ClientData.DB.Client(0).PresentAddress_PostCode_1
                .Merchant = GlobalApp.User.GetValue("MerchantNumber", "")
                ' A non-numeric amount leaves whatever Amount CreateClients supplied.
                If IsNumeric(txtAmount.Text) Then
                    .Amount = Val(txtAmount.Text)
                End If
            End With
            .mode = GalnoRix.Intergration.Mode.Test
        End With
        Return clientInfo
    End Function

    Private Sub cboType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboType.Validating
        ' Single quotes are doubled so values such as O'Neil stay valid inside the
        ' DataTable.Select filter string.
        Dim relvantFees As DataRow() = GlobalApp.ClientData.DB.ClientProductAcc.Select("TransType = '" & Replace(cboType.Text, "'", "''") & "' AND ProductID = '" & Replace(m_ProductID, "'", "''") & "'", "Created_Date DESC")

        If relvantFees.Length > 0 Then
            MessageBox.Show("There is already a case fee for " & cboType.Text & ", please edit the existing values instead", "Case Fee Exists", MessageBoxButtons.OK)
            ' Clears the choice and cancels validation so focus stays on the type box until a type
            ' without an existing fee is chosen.
            cboType.SelectedIndex = -1
            cboType.Text = Nothing
            e.Cancel = True
        End If

    End Sub

End Class
