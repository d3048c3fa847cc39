' Lets a user edit mortgage details for one client product and submit them to the eNBS store
' through SesameData, then copies the result back onto the client product row. LoadData fetches or
' creates a MortgageDetailsRow, presets the lender from a provider mapping and fills four child
' controls; ReadOnlyLoad shows an earlier submission with editing switched off. Every DataChanged
' or EditActivity event from those controls goes to Controls_AreValid, which marks the form dirty
' and enables OK only when all four controls are valid. SaveData runs SaveToeNBS, which reads the
' controls into a fresh mortgage row, saves it, and only after success writes back to the product
' row and takes a snapshot.
Imports crm.Controller
Imports crmDBA.CorporateData
Imports crmDBA.SesameData
Imports crmDBA.ClientDataSet
Imports crmDBA


Public Class frmSesameMortgageDetails
    Implements ISubmiteNBS, IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow)

    ''' <summary>
    ''' Declared WithEvents so that mController_SaveData can handle its SaveData event.
    ''' </summary>
    Private WithEvents mController As ControllerDetailEdit(Of crmDBA.dsSesame.MortgageDetailsRow)
    ''' <summary>
    ''' Both messages start empty, and the notification step in SaveToeNBS runs only when
    ''' mMappingEmailMsg is not empty; the body is this text followed by mMappingEmailMsg.
    ''' </summary>
    Private mMappingNotFoundMsg As String = String.Empty
    Private mMappingEmailMsg As String = String.Empty

    ''' <summary>
    ''' Returns the stored row for the product, or a new row copying ClientRef and ID from the
    ''' product so that a later save is tied to that product. DataTable.NewRow only creates the row,
    ''' so the new table stays empty.
    ''' </summary>
    Private Function GetMortgageDetailsByClientProduct(ByVal drProduct As crmDBA.ClientDataSet.ClientProductsRow) As crmDBA.dsSesame.MortgageDetailsRow
        Dim drMortgage As crmDBA.dsSesame.MortgageDetailsRow = SesameData.GetMortgageDetailsByClientProduct(drProduct)
        If drMortgage Is Nothing Then
            Dim dt As New crmDBA.dsSesame.MortgageDetailsDataTable
            drMortgage = dt.NewMortgageDetailsRow
            drMortgage.ClientRef = drProduct.ClientRef
            drMortgage.ID = drProduct.ID
        End If
        Return drMortgage
    End Function

    Public Sub ReadOnlyLoad(ByVal drProduct As crmDBA.ClientDataSet.ClientProductsRow) Implements Controller.ISubmiteNBS.ReadOnlyLoad
        ' Set first so that DataChanged events raised by the child loads below do not mark the
        ' form dirty in Controls_AreValid.
        _isLoading = True
        SesameData.DBSetting = GlobalApp.DBsettings

        Dim drMotgage As crmDBA.dsSesame.MortgageDetailsRow = GetMortgageDetailsByClientProduct(drProduct)
        ENBSAddress1.ReadOnlyLoadData(drMotgage)
        Me.ENbsMortgage1.ReadonlyLoad(drMotgage)
        ' A null business date in the stored row is shown as no date instead of reading the null
        ' column, which would throw.
        If Not drMotgage.IsDateBusinessWrittenNull Then
            Me.ClientsNameAndDOB1.DateBusinessWritten = drMotgage.DateBusinessWritten
        Else
            Me.ClientsNameAndDOB1.DateBusinessWritten = Nothing
        End If
        Me.ClientsNameAndDOB1.ReadOnlyLoadData(drMotgage)
        Me.MortgageDetailEdit.Data = drMotgage
        SetEnabled(False)
        ToolStripStatusLabel1.Text = "This data was submited to eNBS via the Key"
        ButtonOk.Enabled = False
        Me._isDirty = False
        _isLoading = False
        ' The setter calls SetEnabled(False) again; with ReadOnly set, Controls_AreValid leaves OK
        ' disabled from now on.
        Me.ReadOnly = True
    End Sub

    Public Function Submit(ByRef drProduct As crmDBA.ClientDataSet.ClientProductsRow) As Boolean Implements Controller.ISubmiteNBS.Submit

    End Function

    Public Function isValid() As Boolean
        ' AndAlso stops at the first invalid control, so the controls after it are not asked.
        If ClientsNameAndDOB1.isValid AndAlso ENbsMortgage1.isValid AndAlso MortgageDetailEdit.IsValid AndAlso ENBSAddress1.isValid Then
            Return True
        Else
            Return False
        End If
    End Function

    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).isDirty
        Get
            Return _isDirty
        End Get
    End Property

    Public Sub LoadData(ByVal Data As crmDBA.ClientDataSet.ClientProductsRow) Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).LoadData
        ' Both data classes get the global connection settings before any lookup, because the
        ' lender mapping below uses CorporateData.
        CorporateData.DBSetting = GlobalApp.DBsettings
        SesameData.DBSetting = GlobalApp.DBsettings

        Dim drMotgage As crmDBA.dsSesame.MortgageDetailsRow = GetMortgageDetailsByClientProduct(Data)
        ' When no corporate provider maps to the product, LenderID becomes 0; otherwise it is the
        ' mapped provider's ID.
        Dim drProvider As crmDBA.dsCorporate.CorporateProviderRow = MapSourcingSystemProviderToCorporateProvider(Data, True)
        If (IsNothing(drProvider)) Then
            drMotgage.LenderID = 0
        Else
            drMotgage.LenderID = drProvider.ID
        End If

        ' Packager and repayment type are reset to 0 on every load, whatever the stored row held,
        ' so the user picks them again.
        drMotgage.PackagerID = 0
        drMotgage.RepaymentType = 0
        MortgageDetailEdit.Data = drMotgage
        'make the drop down lists editible and valid
        MortgageDetailEdit.EditMode = True

        'Load the clients name and dob
        Me.ClientsNameAndDOB1.Holder = Data.Holder
        If Not Data.IsApplication_DateNull Then
            Me.ClientsNameAndDOB1.DateBusinessWritten = Data.Application_Date
        Else
            Me.ClientsNameAndDOB1.DateBusinessWritten = Nothing
        End If
        ' Reads the first client row, so at least one client must be loaded in
        ' GlobalApp.ClientData.
        Me.ClientsNameAndDOB1.LoadData(GlobalApp.ClientData.DB.Client.Item(0))


        Me.ENBSAddress1.LoadData(Data)

        Me.ENbsMortgage1.LoadData(Data)
        ' If the lender combo shows anything other than the placeholder, the lender is locked and
        ' cannot be changed.
        If MortgageDetailEdit.cboLender.Text <> "Please select..." Then
            MortgageDetailEdit.cboLender.Enabled = False
        End If


        ' LoadData does not set _isLoading, so the child loads above set _isDirty through
        ' Controls_AreValid; clearing it here makes a freshly loaded form count as unchanged.
        _isDirty = False
    End Sub

    Private _readOnly As Boolean
    ''' <summary>
    ''' Setting the property also switches the three combos and the name control, so ReadOnly = True
    ''' by itself locks them.
    ''' </summary>
    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).ReadOnly
        Get
            Return _readOnly
        End Get
        Set(ByVal value As Boolean)
            _readOnly = value
            SetEnabled(Not value)
        End Set
    End Property

    Private Sub SetEnabled(ByVal isEnabled As Boolean)
        MortgageDetailEdit.cboLender.Enabled = isEnabled
        MortgageDetailEdit.cboPackager.Enabled = isEnabled
        MortgageDetailEdit.cboRepaymentType.Enabled = isEnabled
        ClientsNameAndDOB1.ReadOnly = Not isEnabled
    End Sub

    ''' <summary>
    ''' The eNBS save comes first; the product row is written only when that save succeeds.
    ''' </summary>
    Public Sub SaveData(ByVal Data As crmDBA.ClientDataSet.ClientProductsRow) Implements IDetailInterface(Of crmDBA.ClientDataSet.ClientProductsRow).SaveData
        SaveToeNBS(Data)
    End Sub

    Private Sub SaveToKey(ByVal Data As crmDBA.ClientDataSet.ClientProductsRow)
        ' Only child controls the user changed are saved; an empty application date lookup sets
        ' the product's Application_Date to null.
        With ClientsNameAndDOB1
            If .isDirty Then
                .SaveData(GlobalApp.ClientData.DB.Client.Item(0))
                If .DateLookupApplicationDate.HasValue Then
                    Data.Application_Date = .DateLookupApplicationDate.DateValue
                Else
                    Data.SetApplication_DateNull()
                End If
            End If
        End With

        With ENbsMortgage1
            If .isDirty Then
                .SaveData(Data)
            End If
        End With

        With ENBSAddress1
            If .isDirty Then
                .SaveData(Data)
            End If
        End With

        ' Provider and submission status are set on every call, even when no child control was
        ' dirty.
        Data.Provider = MortgageDetailEdit.cboLender.Text
        Data.CorporateSubmissionStatusCode = crmDBA.CorporateSubmissionStatusCode.Submitted

    End Sub

    Private Sub SaveToeNBS(ByVal drProduct As crmDBA.ClientDataSet.ClientProductsRow)

        ' Re-fetched rather than reusing the loaded row, and every field below is read from the
        ' controls.
        Dim drMortgage As crmDBA.dsSesame.MortgageDetailsRow = GetMortgageDetailsByClientProduct(drProduct)
        ' SchemaVer is stamped as 4 on every save.
        drMortgage.SchemaVer = 4
        'Load the  details for the Lender and repayment method
        With ClientsNameAndDOB1
            drMortgage.DateBusinessWritten = .DateLookupApplicationDate.DateValue
            ' The selected applicant decides which name fields go where. With Client_2 chosen, the
            ' second applicant's title, names and date of birth go into the slot 1 columns and
            ' slot 2 is left alone; Joint fills both slots. An index matching no case copies no
            ' names.
            Select Case .ComboBoxApplicant.SelectedIndex
                Case eNBSClientsNameAndDOB.enumApplicant.Client_1
                    drMortgage.ClientTitle1 = .ComboBoxTitle1.Text
                    drMortgage.ClientFirstName1 = .TextBoxName1.Text
                    drMortgage.ClientSurname1 = .TextBoxSurname1.Text
                    drMortgage.ClientDOB1 = .DateLookup1.DateValue
                Case eNBSClientsNameAndDOB.enumApplicant.Client_2
                    drMortgage.ClientTitle1 = .ComboBoxTitle2.Text
                    drMortgage.ClientFirstName1 = .TextBoxName2.Text
                    drMortgage.ClientSurname1 = .TextBoxSurname2.Text
                    drMortgage.ClientDOB1 = .DateLookup2.DateValue
                Case eNBSClientsNameAndDOB.enumApplicant.Joint
                    drMortgage.ClientTitle1 = .ComboBoxTitle1.Text
                    drMortgage.ClientFirstName1 = .TextBoxName1.Text
                    drMortgage.ClientSurname1 = .TextBoxSurname1.Text
                    drMortgage.ClientDOB1 = .DateLookup1.DateValue
                    drMortgage.ClientTitle2 = .ComboBoxTitle2.Text
                    drMortgage.ClientFirstName2 = .TextBoxName2.Text
                    drMortgage.ClientSurname2 = .TextBoxSurname2.Text
                    drMortgage.ClientDOB2 = .DateLookup2.DateValue
            End Select

            ' Holder stores the raw selected index, including when it matched no case above.
            drMortgage.Holder = .ComboBoxApplicant.SelectedIndex
        End With

        With ENbsMortgage1
            drMortgage.ProcFee = .NumberBoxProcFee.GetDecimal
            drMortgage.ClientFee = .NumberBoxClientFee.GetDecimal
            drMortgage.AmtBorrowed = .NumberBoxLoanAmount.GetDecimal
            drMortgage.MTerm = .NumberBoxMortgageTerm.GetInteger
            drMortgage.SelfCert = .OptionYesNoSelfCertification.GetValue
            drMortgage.HLTV = .OptionYesNoLTV.GetValue
            drMortgage.ForeignCurrencyInd = .OptionYesNoForeignCurrencyLoan.GetValue
            drMortgage.ConsDebtInd = .OptionYesNoConsolidateExistDebt.GetValue
            drMortgage.BOA = .ComboBoxBasisOfAdvice.Text
            drMortgage.RTB = .OptionYesNoRTB.GetValue
        End With

        With ENBSAddress1
            drMortgage.Address1 = .Address1.Line1.Text
            drMortgage.Address2 = .Address1.Line2.Text
            drMortgage.Address3 = .Address1.Line3.Text
            drMortgage.Address4 = .Address1.Line4.Text
            drMortgage.PostCode = .Address1.PostCode
        End With


        With MortgageDetailEdit
            ' The packager placeholder is saved as a null PackagerID instead of an ID.
            If CType(.cboPackager.SelectedItem, ComboBoxItem).Text.Equals("Please select...") Then
                drMortgage.SetPackagerIDNull()
            Else
                drMortgage.PackagerID = CType(.cboPackager.SelectedItem, ComboBoxItem).Id
            End If
            ' Lender and repayment type are cast directly from SelectedItem, so each combo must
            ' hold a selected ComboBoxItem; a Nothing selection throws here.
            drMortgage.LenderID = CType(.cboLender.SelectedItem, ComboBoxItem).Id
            drMortgage.RepaymentType = CType(.cboRepaymentType.SelectedItem, ComboBoxItem).Id
        End With

        crmDBA.CorporateData.DBSetting = GlobalApp.DBsettings
        crmDBA.SesameData.DBSetting = GlobalApp.DBsettings
        ' On success the product row is updated, a snapshot is taken and DialogResult OK closes a
        ' modal form. On failure only an error box is shown and DialogResult stays unchanged, so
        ' the form stays open.
        If crmDBA.SesameData.MortgageDetails_Save(drMortgage) Then
            SaveToKey(drProduct)
            GlobalApp.ClientData.SaveFactFindSnaphot("eNBS submitted")

            If mMappingEmailMsg <> String.Empty Then
                ' The recipient comes from the user setting CorporateMappingFailureEmail, with an
                ' empty default. If none is set or the send returns False, the same text is shown
                ' to the user instead.
                Dim email As String = GlobalApp.User.GetValue("CorporateMappingFailureEmail", "")
                Dim e As Boolean = False
                If email <> String.Empty Then
                    e = crm.Email.Send(email, "The Key: Mortgage Provider Mapping", mMappingNotFoundMsg & vbCrLf & vbCrLf & mMappingEmailMsg, False)
                End If
                If e = False Then
                    System.Windows.Forms.MessageBox.Show("It was not possible to send an email notification to the administrator requesting that a mapping be setup." & vbCrLf & vbCrLf & mMappingNotFoundMsg & vbCrLf & vbCrLf & mMappingEmailMsg, "Email Notification Not Sent", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                End If
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Else
            System.Windows.Forms.MessageBox.Show("An unexpected error occurred when saving eNBS Mortgage Details.", "eNBS Mortgage Details", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' This runs whether or not the save succeeded. It empties the whole table holding the row.
        ' The snapshot is taken only after a successful save.
        drMortgage.Table.Clear()

    End Sub
    ''' <summary>
    ''' _isLoading holds back dirty marking during ReadOnlyLoad, _isDirty records edits, and
    ''' _isSaving tells FormClosing that OK was pressed.
    ''' </summary>
    Private _isLoading As Boolean
    Private _isDirty As Boolean
    Private _isSaving As Boolean = False

    ''' <summary>
    ''' When closing other than through OK, an editable form that is dirty and valid asks whether to
    ''' submit. The answer becomes DialogResult OK or Cancel for the code that opened the form.
    ''' </summary>
    Private Sub frmSesameMortgageDetails_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not _isSaving Then
            If Not Me.ReadOnly AndAlso Me.isDirty AndAlso Me.isValid Then
                Dim validate As DialogResult = System.Windows.Forms.MessageBox.Show("You have made changes to this form and it is valid, would you like to submit the data.", Me.Text, System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question)
                If validate = Windows.Forms.DialogResult.OK Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set before the form closes, so the submit prompt in FormClosing is skipped.
    ''' </summary>
    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        _isSaving = True
    End Sub

    Private Sub mController_SaveData(ByRef Data As crmDBA.dsSesame.MortgageDetailsRow, ByRef Success As Boolean) Handles mController.SaveData

    End Sub

    ''' <summary>
    ''' Both load handlers pass the shared CorporateData tables back through the ByRef argument, so
    ''' the edit control fills its combos from the same data used for lender mapping.
    ''' </summary>
    Private Sub MortgageDetailEdit_LoadCorporateProductData(ByRef Data As crmDBA.dsCorporate.CorporateProductDataTable) Handles MortgageDetailEdit.LoadCorporateProductData
        Data = crmDBA.CorporateData.DataSet.CorporateProduct
    End Sub

    Private Sub MortgageDetailEdit_LoadCorporateProviderData(ByRef Data As crmDBA.dsCorporate.CorporateProviderDataTable) Handles MortgageDetailEdit.LoadCorporateProviderData
        Data = crmDBA.CorporateData.DataSet.CorporateProvider
    End Sub


    Private Sub Controls_AreValid() Handles ENBSAddress1.DataChanged, _
                                    ClientsNameAndDOB1.DataChanged, _
                                    ENbsMortgage1.DataChanged, _
                                    MortgageDetailEdit.EditActivity
        ' A read-only form keeps OK disabled whatever the event, although the status text reads
        ' ready.
        If Me.ReadOnly Then
            ToolStripStatusLabel1.Text = "eNBS Mortgage Data is ready for submision."
            ButtonOk.Enabled = False
            Return
        End If

        If Not _isLoading Then
            ' Each change first marks the form dirty and invalid; for example, editing the loan
            ' amount while the address is incomplete leaves OK disabled with the error text until
            ' all four controls pass isValid.
            _isDirty = True
            ButtonOk.Enabled = False
            ToolStripStatusLabel1.Text = "eNBS Mortgage Data is not valid. (Hold your mouse over the red error icon for more details)"
            If isValid() Then
                ToolStripStatusLabel1.Text() = "eNBS Mortgage Data is ready for submision."
                ButtonOk.Enabled = True
            End If
        End If
    End Sub



    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click

    End Sub
End Class
