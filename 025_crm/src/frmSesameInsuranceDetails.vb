Imports crmDBA
Imports crmDBA.SesameData
Imports crmLinks

Public Class frmSesameInsuranceDetails
    Implements Controller.ISubmiteNBS
    Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow)

    Private WithEvents mController As ControllerDetailEdit(Of dsSesame.InsuranceDetailsRow)

    Private mMappingNotFoundMsg As String = String.Empty
    Private mMappingEmailMsg As String = String.Empty

    Private _isLoading As Boolean
    Private _isDirty As Boolean
    Private _readonly As Boolean
    Private _isSaving As Boolean = False
    Private _eNBSSaved As Boolean = False

    Public Sub ReadOnlyLoad(ByVal drProduct As crmDBA.ClientDataSet.ClientProductsRow) Implements Controller.ISubmiteNBS.ReadOnlyLoad
        ' While _isLoading is True, DataChanged events raised by the loads below do not mark the
        ' form dirty or re-validate.
        _isLoading = True

        CorporateData.DBSetting = GlobalApp.DBsettings
        SesameData.DBSetting = GlobalApp.DBsettings

        Dim drInsuranceDetail As dsSesame.InsuranceDetailsRow = GetInsuranceDetailsByClientProduct(drProduct)

        ENBSInsurance1.ReadOnlyLoadData(drInsuranceDetail)
        ENBSAddress1.ReadOnlyLoadData(drInsuranceDetail)
        ENBSClientsNameAndDOB1.ReadOnlyLoadData(drInsuranceDetail)

        'Force the clients date submitted to the corporate provider to be the same date as 
        'the submission date to core (done here so we only show eNBS with applied within 28 days dates).
        ENBSClientsNameAndDOB1.DateBusinessWritten = drInsuranceDetail.DateBusinessWritten

        'Force these controls to be read only
        ENBSClientsNameAndDOB1.ReadOnly = True
        SetToolStripEnabledState(False)

        InsuranceDetailEdit.Data = drInsuranceDetail
        ToolStripStatusLabel1.Text = "This data was submited to eNBS via the Key"
        ButtonOk.Enabled = False

        drInsuranceDetail.Table.Clear()

        ButtonCancel.Focus()

        _isDirty = False
        _isLoading = False
        ' ReadOnly is set last, so events raised during loading go through the _isLoading check
        ' rather than the read-only branch.
        Me.ReadOnly = True

    End Sub

    'Determine if there are changes on the screen that need saving
    Public ReadOnly Property isDirty() As Boolean Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).isDirty
        Get
            Return _isDirty
        End Get
    End Property

    Public Sub LoadData(Data As crmDBA.ClientDataSet.ClientProductsRow) Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).LoadData

        CorporateData.DBSetting = GlobalApp.DBsettings
        SesameData.DBSetting = GlobalApp.DBsettings

        Dim drInsuranceDetail As dsSesame.InsuranceDetailsRow
        Dim drProvider As dsCorporate.CorporateProviderRow

        'Setup the ProviderInsurerGroups from existing data
        drInsuranceDetail = GetInsuranceDetailsByClientProduct(Data)

        drProvider = CorporateData.MapSourcingSystemProviderToCorporateProvider(Data, True)

        'Load the client name and dob 
        ENBSClientsNameAndDOB1.Holder = Data.Holder

        ' A null application date becomes Nothing, which is Date.MinValue for a Date.
        If Not Data.IsApplication_DateNull Then
            ENBSClientsNameAndDOB1.DateBusinessWritten = Data.Application_Date
        Else
            ENBSClientsNameAndDOB1.DateBusinessWritten = Nothing
        End If

        ' Assumes the client table holds at least one row and always uses the first.
        ENBSClientsNameAndDOB1.LoadData(GlobalApp.ClientData.DB.Client(0))

        'Display the address controls (only if we are saving a new submission)
        ENBSAddress1.LoadData(Data)

        'Load the other panels with "likely to be" data
        ENBSInsurance1.LoadData(Data)

        'Set PrividerInsurerId based on a known mapping to our Corporate Provider
        'Set the Provider Insurer to the correct provider
        If IsNothing(drProvider) Then
            drInsuranceDetail.InsurerID = 0 ' Please select
        Else
            drInsuranceDetail.InsurerID = drProvider.ID
        End If

        drInsuranceDetail.ProductID = 0 ' Please select
        drInsuranceDetail.GINetwork = 0 ' Please select

        'Show this final selection values on the screen
        InsuranceDetailEdit.Data = drInsuranceDetail
        InsuranceDetailEdit.EditMode = True

        'Special case if we have already said the provider or insurer
        'do not allow this to be changed on the insurance form part
        If InsuranceDetailEdit.cboInsurer.Text <> "Please select..." Then
            InsuranceDetailEdit.cboInsurer.Enabled = False
        End If

        _isDirty = False
    End Sub

    Public Property [ReadOnly]() As Boolean Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).ReadOnly
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property

    Public Sub SaveData(Data As crmDBA.ClientDataSet.ClientProductsRow) Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).SaveData

        'Save the data to the models
        With ENBSClientsNameAndDOB1
            ' Only sub-controls with unsaved edits write back. Application_Date is updated only
            ' when the name/DOB control is dirty.
            If .isDirty Then
                .SaveData(GlobalApp.ClientData.DB.Client(0))
                Data.Application_Date = .DateBusinessWritten
            End If
        End With
        With ENBSInsurance1
            If .isDirty Then
                .SaveData(Data)
            End If
        End With
        With ENBSAddress1
            If .isDirty Then
                .SaveData(Data)
            End If
        End With

        Data.Provider = InsuranceDetailEdit.cboInsurer.Text
        ' SaveToeNBS reads the screen controls directly, not the rows written just above. It also
        ' sets the dialog result.
        SaveToeNBS(Data)

        If _eNBSSaved Then
            Data.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.Submitted 'Stop the eNBS indicator being shown in sourcing if we return to that screen
        End If

        _isDirty = False

    End Sub

    Private Sub mController_SaveData(ByRef Data As dsSesame.InsuranceDetailsRow, ByRef Success As Boolean) Handles mController.SaveData
    End Sub

    Private Sub SaveToeNBS(drProduct As crmDBA.ClientDataSet.ClientProductsRow)

        Dim drInsuranceDetail As dsSesame.InsuranceDetailsRow
        Dim drProvider As crmDBA.dsCorporate.CorporateProviderRow
        Dim SourcingSystemId As Integer

        drInsuranceDetail = GetInsuranceDetailsByClientProduct(drProduct)

        drProvider = CorporateData.MapSourcingSystemProviderToCorporateProvider(drProduct, True)
        If IsNothing(drProvider) Then
            SourcingSystemId = 0
            If Not drProduct.IsSourcingSystemIDNull Then SourcingSystemId = drProduct.SourcingSystemID

            ' The mapping email is only prepared when the product has both a positive sourcing
            ' system id and a non-empty provider id. Otherwise a missing mapping is not reported.
            If SourcingSystemId > 0 And drProduct.ProviderId <> String.Empty Then
                mMappingEmailMsg = "System/Tool" & vbTab & CorporateData.GetSourcingSystemNameFromId(SourcingSystemId) & vbNewLine & _
                                   "Provider Id" & vbTab & drProduct.ProviderId & vbNewLine & _
                                   "Provider Name" & vbTab & CorporateData.GetSourcingProviderNameFromCode(drProduct.ProviderId)
                ' New text goes in front of whatever earlier calls left in this field. Neither
                ' message field is reset in this class, so a second save on the same form still
                ' holds the first save's text.
                mMappingNotFoundMsg = String.Format("Check there is a Sesame provider mapped to the sourcing provider '{0}'", _
                                                    drProduct.ProviderId) & mMappingNotFoundMsg
            End If
        End If

        drInsuranceDetail.SchemaVer = 2

        'Save the data to the models
        'NBSClientsNameAndDOB1 
        With ENBSClientsNameAndDOB1
            drInsuranceDetail.DateBusinessWritten = .DateBusinessWritten

            drInsuranceDetail.Holder = .ComboBoxApplicant.SelectedIndex
            ' Index 1 puts the second client's details into the first client slot. Index 2 fills
            ' both slots. Any other index, including -1, leaves the name and DOB fields as they
            ' were loaded.
            Select Case .ComboBoxApplicant.SelectedIndex
                Case eNBSClientsNameAndDOB.enumApplicant.Client_1
                    drInsuranceDetail.ClientTitle1 = .ComboBoxTitle1.Text
                    drInsuranceDetail.ClientFirstName1 = .TextBoxName1.Text
                    drInsuranceDetail.ClientSurname1 = .TextBoxSurname1.Text
                    drInsuranceDetail.ClientDOB1 = .DateLookup1.DateValue
                Case eNBSClientsNameAndDOB.enumApplicant.Client_2
                    drInsuranceDetail.ClientTitle1 = .ComboBoxTitle2.Text
                    drInsuranceDetail.ClientFirstName1 = .TextBoxName2.Text
                    drInsuranceDetail.ClientSurname1 = .TextBoxSurname2.Text
                    drInsuranceDetail.ClientDOB1 = .DateLookup2.DateValue
                Case eNBSClientsNameAndDOB.enumApplicant.Joint
                    drInsuranceDetail.ClientTitle1 = .ComboBoxTitle1.Text
                    drInsuranceDetail.ClientFirstName1 = .TextBoxName1.Text
                    drInsuranceDetail.ClientSurname1 = .TextBoxSurname1.Text
                    drInsuranceDetail.ClientDOB1 = .DateLookup1.DateValue

                    drInsuranceDetail.ClientTitle2 = .ComboBoxTitle2.Text
                    drInsuranceDetail.ClientFirstName2 = .TextBoxName2.Text
                    drInsuranceDetail.ClientSurname2 = .TextBoxSurname2.Text
                    drInsuranceDetail.ClientDOB2 = .DateLookup2.DateValue
            End Select
        End With

        'NBSInsurance1
        With ENBSInsurance1
            drInsuranceDetail.ClientFee = .NumberBoxClientFee.GetDecimal
            drInsuranceDetail.BOA = .ComboBoxBasisOfAdvice.Text
            drInsuranceDetail.InitCommission = .NumberBoxProcfeeAmount.GetDecimal
            drInsuranceDetail.ClientFee = .NumberBoxClientFee.GetDecimal
            drInsuranceDetail.PremAmt = drProduct.Payment
            drInsuranceDetail.PremFreq = drProduct.Payment_Feq
            drInsuranceDetail.Passporting = .ComboBoxPassporting.Text

            'Insurer and Product
            'Stored on the NBSInsuranceDetail control must assign to drInsuranceDetail

        End With

        'ENBSAddress1
        With ENBSAddress1
            drInsuranceDetail.Address1 = .Address1.Line1.Text
            drInsuranceDetail.Address2 = .Address1.Line2.Text
            drInsuranceDetail.Address3 = .Address1.Line3.Text
            drInsuranceDetail.Address4 = .Address1.Line4.Text
            drInsuranceDetail.PostCode = .Address1.PostCode
        End With

        'Save the Insurer, GI Network & Product by settin their ItemCodes
        With InsuranceDetailEdit
            ' Each combo must have a selected ComboBoxItem. If SelectedItem is Nothing, CType
            ' returns Nothing and reading Id raises an exception before anything is inserted.
            drInsuranceDetail.InsurerID = CType(.cboInsurer.SelectedItem, ComboBoxItem).Id
            drInsuranceDetail.GINetwork = CType(.cboGINetwork.SelectedItem, ComboBoxItem).Id
            drInsuranceDetail.ProductID = CType(.cboProductID.SelectedItem, ComboBoxItem).Id
        End With


        'Save the new data for this item
        _eNBSSaved = False
        If InsuranceDetails_Insert(drInsuranceDetail) Then
            _eNBSSaved = True
            ' Notification is only attempted after a successful insert. A blank recipient setting
            ' is treated the same as a failed send and falls through to the message box.
            If mMappingEmailMsg <> String.Empty Then
                Dim recipeint As String = GlobalApp.User.GetValue("CorporateMappingFailureEmail", "")
                Dim emailSent As Boolean = False
                If recipeint <> String.Empty Then
                    emailSent = Email.Send(recipeint, "The Key: Insurance Provider Mapping", mMappingNotFoundMsg & vbNewLine & vbNewLine & mMappingEmailMsg, False)
                End If

                If emailSent = False Then
                    MessageBox.Show("It was not possible to send an email notification to the administrator requesting that a mapping be setup." & vbNewLine & vbNewLine & _
                                     mMappingNotFoundMsg & vbNewLine & vbNewLine & mMappingEmailMsg, "Email Notification Not Sent", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
            ' The dialog result is set to OK only on success. A failed insert leaves it as it was.
            Me.DialogResult = DialogResult.OK
        Else
            MessageBox.Show("An unexpected error occurred when saving eNBS Insurance Details.", "eNBS Insurance Details", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' Clears the whole table that owns the row, whether the insert succeeded or failed. The
        ' snapshot below is only taken when the insert succeeded.
        drInsuranceDetail.Table.Clear()
        If _eNBSSaved Then
            GlobalApp.ClientData.SaveFactFindSnaphot("eNBS submitted")
        End If
    End Sub

    Private Function GetInsuranceDetailsByClientProduct(drProduct As crmDBA.ClientDataSet.ClientProductsRow) As dsSesame.InsuranceDetailsRow
        'Setup the ProviderInsurerGroups from existing data
        Dim drInsuranceDetail As dsSesame.InsuranceDetailsRow = SesameData.GetInsuranceDetailsByClientProduct(drProduct)
        If drInsuranceDetail Is Nothing Then
            ' NewInsuranceDetailsRow creates a detached row that is not added to the table. It
            ' copies the product's ID, so the detail record is keyed one-to-one with the client
            ' product.
            Dim dt As New dsSesame.InsuranceDetailsDataTable
            drInsuranceDetail = dt.NewInsuranceDetailsRow
            drInsuranceDetail.ClientRef = drProduct.ClientRef
            drInsuranceDetail.ID = drProduct.ID
        End If
        Return drInsuranceDetail
    End Function

    Private Sub SetToolStripEnabledState(isEnabled As Boolean)
        InsuranceDetailEdit.cboGINetwork.Enabled = isEnabled
        InsuranceDetailEdit.cboInsurer.Enabled = isEnabled
        InsuranceDetailEdit.cboProductID.Enabled = isEnabled
    End Sub

#Region "Declarations"

    Public Function isValid() As Boolean

        ' Stops at the first invalid control, so later controls are not validated on that call.
        If Not ENBSClientsNameAndDOB1.isValid Then
            Return False
        End If

        If Not ENBSInsurance1.isValid Then
            Return False
        End If

        If Not ENBSAddress1.isValid Then
            Return False
        End If

        If Not InsuranceDetailEdit.IsValid Then
            Return False
        End If

        Return True

    End Function

    'Purpose:   Test the APE amount to see whether or not it is to be 
    '           allowed to be submitted.
    Public Function ValidateAPE() As Boolean
        Dim FrequencyStr, MathSummary As String
        Dim APE, Premium, MaxValue As Decimal

        ' The threshold comes from the user's settings and defaults to 25000. If the stored value
        ' does not parse, submission is allowed without a prompt.
        Dim UserMaxStr As String = GlobalApp.User.GetValue("APEthreshold", "25000")
        Dim ParseOK As Boolean = Decimal.TryParse(UserMaxStr, MaxValue)

        If Not ParseOK Then
            'Parsing errros sould be reconised within GlobalApp.User.GetValue
            'so don't pester the user!
            Return True
        End If

        'Get the premium
        Premium = ENBSInsurance1.NumberBoxPremium.GetDecimal
        'Get the Frequency
        FrequencyStr = ENBSInsurance1.ComboBoxFrequency.Text
        MathSummary = String.Empty
        APE = GetAPEAmount(Premium, FrequencyStr, MathSummary)
        ' A value equal to the threshold also triggers the prompt. Cancel blocks submission and OK
        ' lets it continue.
        If APE >= MaxValue Then
            'Prompt the user and act on the user`s response
            If MessageBox.Show(PromptMessage([Premium], FrequencyStr, MaxValue, MathSummary), "Validate APE", _
                          MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Converts a premium to its annual equivalent, e.g. 100 Monthly gives 1200, 300 Quarterly
    ''' gives 1200, and a 50000 Single Premium counts as 5000. The frequency text must match a case
    ''' exactly. Any other text shows a warning, leaves MathSummary unchanged and returns the
    ''' Decimal default of 0, so the threshold test in ValidateAPE then passes for any positive
    ''' threshold.
    ''' </summary>
    Private Shared Function GetAPEAmount(premium As Decimal, frequency As String, ByRef MathSummary As String) As Decimal
        Select Case frequency
            Case "Monthly"
                MathSummary = String.Format("[{0} x 12 = {1}]", premium, premium * 12)
                Return (premium * 12)
            Case "Annually"
                MathSummary = String.Format("[{0} x 1 = {1}]", premium, premium)
                Return premium
            Case "Single Premium"
                MathSummary = String.Format("[{0} divided by 10 = {1}]", premium, premium / 10)
                Return (premium / 10)
            Case "Quarterly"
                MathSummary = String.Format("[{0} x 4 = {1}]", premium, premium * 4)
                Return (premium * 4)
            Case "Half Yearly"
                MathSummary = String.Format("[{0} x 2 = {1}]", premium, premium * 2)
                Return (premium * 2)
            Case "Weekly"
                MathSummary = String.Format("[{0} x 52 = {1}]", premium, premium * 52)
                Return (premium * 52)
            Case Else
                Dim msg As New System.Text.StringBuilder
                msg.Append("Error with option ")
                msg.Append(frequency)
                msg.Append(" has not having been configured")
                MessageBox.Show(msg.ToString, "Validate APE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Function

    Private Function PromptMessage(premium As Decimal, frequency As String, MaxValue As Decimal, mathSummary As String) As String

        Dim sb As New System.Text.StringBuilder
        sb.Append("The ")
        sb.Append(frequency)
        sb.Append(" Premium would result in an APE that is greater than ")
        ' Formats 25000 as "£25,000.00". Values below 1 show no leading digit, so 0.5 appears as
        ' "£.50".
        sb.Append(MaxValue.ToString("£###,###.00")).Append(".").AppendLine()
        sb.Append(mathSummary).AppendLine()
        sb.Append("Are you sure you would like to proceed.")

        Return sb.ToString

    End Function

    Private Sub InsuranceDetailEdit_LoadCorporateProductData(ByRef Data As crmDBA.dsCorporate.CorporateProductDataTable) Handles InsuranceDetailEdit.LoadCorporateProductData
        Data = CorporateData.DataSet.CorporateProduct
    End Sub

    Private Sub InsuranceDetailEdit_LoadCorporateProviderData(ByRef Data As crmDBA.dsCorporate.CorporateProviderDataTable) Handles InsuranceDetailEdit.LoadCorporateProviderData
        Data = CorporateData.DataSet.CorporateProvider
    End Sub

    Private Sub Controls_AreValid() Handles InsuranceDetailEdit.EditActivity, ENBSInsurance1.DataChanged, _
        ENBSClientsNameAndDOB1.DataChanged, ENBSAddress1.DataChanged

        If Me.ReadOnly Then
            ToolStripStatusLabel1.Text = "This data was submited to eNBS via the Key"
            ButtonOk.Enabled = False

        ElseIf Not _isLoading Then

            'If the data is not valid then disable the next button and update the status message
            _isDirty = True
            ' OK is disabled first and only re-enabled when every control passes isValid. Any
            ' failing control therefore keeps submission blocked.
            ButtonOk.Enabled = False
            ToolStripStatusLabel1.Text = "eNBS Insurance Data is not valid. (Hold your mouse over the red error icon for more details.)"

            'If the state of the data is valid then check teh application screens and see if
            'other controls are valid and ammend the messages as appropriate.
            If isValid() Then
                ToolStripStatusLabel1.Text = "eNBS Insurance Data is ready for submision."
                ButtonOk.Enabled = True
            End If

        End If
    End Sub

    Private Sub frmSesameInsuranceDetails_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'Prompt the user if there is valid to submit - they probably just forgot
        If Not _isSaving And Not Me.ReadOnly AndAlso isDirty AndAlso Me.isValid() Then
            Dim Message As String = "You have made changes to this form and it is valid, would you like to submit the data."
            If MessageBox.Show(Message, Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                'Force the 'forgotten' submit to occur (the save data method is called after the form has been closed, but the data is still in scope)
                Me.DialogResult = DialogResult.OK
            Else
                'Ejected the data entry by choosing not to enter the valid data
                Me.DialogResult = DialogResult.Cancel
            End If
        End If

    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        _isSaving = True
    End Sub

#End Region


    Public Function Submit(ByRef drProduct As crmDBA.ClientDataSet.ClientProductsRow) As Boolean Implements Controller.ISubmiteNBS.Submit

        Return False

    End Function
End Class
