''' <summary>
''' Form for sharing a commission amount between an introducer and two advisors, saved as one
''' allocated row with one split row per payee. The constructor finds the client, product,
''' commission and the first existing allocation for that commission. Load fills the boxes from
''' those rows. CalculateTotals turns each payee's percentage into a money total, adds that payee's
''' fixed payment, and shows what is left of the amount. Leaving the amount box sets a base amount
''' for each payee, which CalculateTotals uses in place of the amount; saving writes the allocation
''' and then inserts, updates or deletes each split.
''' </summary>
Public Class AllocationDetail
  Private m_AllocatedRef As String
  Private m_Product As crmDBA.ClientDataSet.ClientProductsRow
  Private m_Client As crmDBA.ClientDataSet.ClientRow
  Private m_CommissionRow As crmDBA.ClientDataSet.CommissionsRow
  ''' <summary>
  ''' Nothing means the allocation is new, and SaveData_Click creates it instead of updating.
  ''' </summary>
  Private m_AllocatedRow As crmDBA.CommissionsData.AllocatedRow
  ''' <summary>
  ''' True when no commission ID was given; nothing is then looked up, and the form starts blank.
  ''' </summary>
  Private m_IsSunDry As Boolean
  Private m_ReceiptID As String
  Private numIntroducerSplit As NumericHandler
  Private numAdvisorSplit As NumericHandler
  Private num2ndAdvisorSplit As NumericHandler
  Private numIntroducerTotal As NumericHandler
  Private numAdvisorTotal As NumericHandler
  Private num2ndAdvisorTotal As NumericHandler
  ''' <summary>
  ''' Shows the amount less the three payee totals.
  ''' </summary>
  Friend numRemainingTotal As NumericHandler

  Private Enum eSplits
    Network
    Introducer
    Advisor
    SecondAdvisor
  End Enum

  ''' <summary>
  ''' Pairs a payee's total and percentage handlers with the Type text stored on its split row.
  ''' SplitRef is set only when a stored split of that type exists, and SaveData_Click uses it to
  ''' choose between updating and adding.
  ''' </summary>
  Private Structure SplitInfo
    Public Total As NumericHandler
    Public Percentage As NumericHandler
    Public Type As String
    Public SplitRef As String
    Public Sub New(ByVal [Total] As crm.NumericHandler, ByVal [Percentage] As crm.NumericHandler, ByVal [Type] As String)
      Me.Total = [Total]
      Me.Percentage = [Percentage]
      Me.Type = [Type]
    End Sub
  End Structure
  ''' <summary>
  ''' Index 0 is the introducer, 1 the advisor and 2 the second advisor, the same order as the
  ''' arrays in CalculateTotals and the base amount fields 0 to 2.
  ''' </summary>
  Private m_Splits(2) As SplitInfo

  ''' <summary>
  ''' Nothing is looked up here, so Load only clears the fields and every total works out to zero;
  ''' the receipt ID stays Nothing.
  ''' </summary>
  Public Sub New(ByVal commissionID As String)
    InitializeComponent()
    AddHandler Me.Load, AddressOf AllocationDetail_Load
  End Sub

  Public Sub New(ByVal commissionID As String, ByVal productID As String, ByVal clientID As String, ByVal receiptID As String)
    MyBase.New()
    Dim _Message As String = String.Empty
    Dim _Commissions As crmDBA.CommissionsData.AllocatedRow()

    InitializeComponent()

    ' In Visual Basic a String compared with Nothing also equals an empty string, so an empty ID
    ' counts as no commission too.
    m_IsSunDry = commissionID = Nothing
    m_ReceiptID = receiptID

    If Not m_IsSunDry Then
      ' On failure the reason comes back in _Message and is shown below; the client, product and
      ' commission rows stay Nothing.
      If GlobalApp.ClientData.Load(clientID, _Message) = True Then
        m_Client = GlobalApp.ClientData.DB.Client.FindByClientRef(clientID)
        m_Product = GlobalApp.ClientData.DB.ClientProducts.FindByClientRefID(clientID, productID)
        m_CommissionRow = GlobalApp.ClientData.DB.Commissions.FindByClientRefProductIDID(clientID, productID, commissionID)
        ' Only the first allocated row for the commission is edited; with none, m_AllocatedRow
        ' stays Nothing and saving creates one.
        _Commissions = CType(GlobalApp.Commission.GetAllocatedRowsbyCommission(m_CommissionRow.ID), crmDBA.CommissionsData.AllocatedRow())
        If _Commissions.Length > 0 Then
          m_AllocatedRow = _Commissions(0)
        End If
      Else
        crm.GlobalFunctions.MsgBox(_Message, MsgBoxStyle.Information, "The Key", False)
      End If
    End If

    AddHandler Me.Load, AddressOf AllocationDetail_Load
  End Sub

#Region " Load "
  ''' <summary>
  ''' Both constructors attach this to Load. It ties the number handlers to their boxes, then shows
  ''' the allocation being edited or, for a new one, the commission's client, payees and their
  ''' shares from the product, and works out the totals.
  ''' </summary>
  Private Sub AllocationDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The handlers must exist before ResetFields and CalculateTotals run, because both set or read
    ' their values.
    numIntroducerSplit = New NumericHandler(txtIntroducerSplit, "0.00")
    numAdvisorSplit = New NumericHandler(txtAdvisorSplit, "0.00")
    num2ndAdvisorSplit = New NumericHandler(txt2ndAdvisorSplit, "0.00")
    numIntroducerTotal = New NumericHandler(TxtIntroducerTotal, "0.00")
    numAdvisorTotal = New NumericHandler(txtAdvisorTotal, "0.00")
    num2ndAdvisorTotal = New NumericHandler(txt2ndAdvisorTotal, "0.00")
    numRemainingTotal = New NumericHandler(txtRemainingTotal, "0.00")
    ' These Type strings are matched against stored split types ignoring case, and written onto
    ' new splits.
    m_Splits(0) = New SplitInfo(numIntroducerTotal, numIntroducerSplit, "Introducer")
    m_Splits(1) = New SplitInfo(numAdvisorTotal, numAdvisorSplit, "Advisor")
    m_Splits(2) = New SplitInfo(num2ndAdvisorTotal, num2ndAdvisorSplit, "Advisor2")
    ResetFields()

    If Not m_Product Is Nothing Then
      If Not m_Client Is Nothing Then txtClientName.Text = m_Client.Salutation
      Dim _User As crmDBA.UserData.UsersRow = GlobalApp.User.db.Users.FindByUserRef(m_Product.Advisor)
      If Not IsNothing(_User) Then txtAdvisor.Text = _User.User_Name
      _User = GlobalApp.User.db.Users.FindByUserRef(crmDBA.DataAccess.dbnonull(m_Product("Advisor2")))
      If Not IsNothing(_User) Then txt2ndAdvisor.Text = _User.User_Name
      Dim _Introducer As crmDBA.ClientDataSet.ContactsRow = GlobalApp.ClientData.GetContactRow(crmDBA.DataAccess.dbnonull(m_Product("Introducer")))
      If Not IsNothing(_Introducer) Then txtIntroducer.Text = crmDBA.DataAccess.dbnonull(_Introducer("Contact_Name"))

      ' Val turns blank or non-numeric text into 0, so a product with no share set shows 0
      ' percent.
      numIntroducerSplit.Value = Val(crmDBA.DataAccess.dbnonull(m_Product("Introducer_Split")))
      numAdvisorSplit.Value = Val(crmDBA.DataAccess.dbnonull(m_Product("Advisor_Split")))
      num2ndAdvisorSplit.Value = Val(crmDBA.DataAccess.dbnonull(m_Product("Advisor2_Split")))
      txtIntroAmount.Text = crmDBA.DataAccess.dbnonull(m_Product("Introducer_Payment"))
      txtAdvisor1Payment.Text = crmDBA.DataAccess.dbnonull(m_Product("Advisor1_Payment"))
      txtAdvisor2Payment.Text = crmDBA.DataAccess.dbnonull(m_Product("Advisor2_Payment"))
      ' The commission's due amount is the starting amount; a stored allocation's amount replaces
      ' it below.
      If Not IsNothing(m_CommissionRow) AndAlso Not IsDBNull(m_CommissionRow("Due_Amount")) Then txtAmount.Value = m_CommissionRow.Due_Amount
    End If

    ' An allocation already made shows what was stored for it; its splits are matched to the
    ' payees by type so SaveData_Click updates them rather than adding new ones.
    If Not IsNothing(m_AllocatedRow) Then
      txtClientName.Text = crmDBA.DataAccess.dbnonull(m_AllocatedRow("Client"))
      If Not IsDBNull(m_AllocatedRow("Amount")) Then txtAmount.Value = CDbl(m_AllocatedRow.Amount)
      If Not IsDBNull(m_AllocatedRow("UpdateDueAmount")) Then CheckBoxUpdateAmountDue.Checked = m_AllocatedRow.UpdateDueAmount
      ' If two stored splits share a type, the later one's SplitRef is kept.
      For Each _Split As crmDBA.CommissionsData.Allocated_SplitsRow In GlobalApp.Commission.GetAllocatedSplitsbyAllocatedRef(m_AllocatedRow.AllocatedRef)
        For _ID As Integer = 0 To 2
          If String.Compare(crmDBA.DataAccess.dbnonull(_Split("Type")), m_Splits(_ID).Type, True) = 0 Then
            m_Splits(_ID).SplitRef = _Split.SplitRef
          End If
        Next
      Next
    End If

    ' Runs last so the totals use the percentages, payments and amount set above.
    CalculateTotals()
  End Sub
#End Region

#Region " needs implementing in methods "
  ''' <summary>
  ''' Nothing is changed unless validation passes, and the form closes only then.
  ''' </summary>
  Private Sub SaveData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveData.Click
    Dim _Inserting As Boolean = m_AllocatedRow Is Nothing
    Dim _ID As Integer
    Dim _SplitRow As crmDBA.CommissionsData.Allocated_SplitsRow

    If insValidate() = True Then

      If _Inserting Then
        ' CommissionID is linked only when a commission row was loaded.
        m_AllocatedRow = GlobalApp.Commission.CreateAllocatedRow(m_ReceiptID, "")
        With m_AllocatedRow
          .Client = txtClientName.Text
          .Amount = txtAmount.GetDecimal
          If Not IsNothing(m_CommissionRow) Then
            .CommissionID = m_CommissionRow.ID
          End If
        End With
      Else
        With m_AllocatedRow
          .Client = txtClientName.Text
          .Amount = txtAmount.GetDecimal
        End With
      End If

      m_AllocatedRow.UpdateDueAmount = CheckBoxUpdateAmountDue.Checked

      For _ID = 0 To 2
        ' A payee with a positive total gets a split, updated or added; a zero or negative total
        ' deletes that payee's stored split, if any, and adds nothing.
        If m_Splits(_ID).Total.Value > 0 Then
          If m_Splits(_ID).SplitRef <> Nothing Then
            _SplitRow = GlobalApp.Commission.db.Allocated_Splits.FindByReceiptIDAllocatedRefSplitRef(m_ReceiptID, m_AllocatedRow.AllocatedRef, m_Splits(_ID).SplitRef)
            _SplitRow.Amount = m_Splits(_ID).Total.Value
          Else
            ' The new row is added to the table only after its type and payee reference are set.
            _SplitRow = GlobalApp.Commission.CreateSplit(m_AllocatedRow, m_Splits(_ID).Total.Value)
            _SplitRow.Type = m_Splits(_ID).Type

            If Not IsNothing(m_CommissionRow) Then

              ' For a loaded commission, the payee reference comes from the product's advisor,
              ' second advisor or introducer, when that is set.
              Select Case m_Splits(_ID).Type
                Case "Network"
                  If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.FenvaDor Then
                    _SplitRow.Type = "Packager"
                  End If
                Case "Advisor"
                  If m_Product.Advisor <> Nothing Then
                    _SplitRow.Ref = m_Product.Advisor
                  End If
                Case "Advisor2"
                  _SplitRow.Type = "Advisor2"
                  If m_Product.Advisor2 <> Nothing Then
                    _SplitRow.Ref = m_Product.Advisor2
                  End If
                Case "Introducer"
                  If m_Product.Introducer <> Nothing Then
                    _SplitRow.Ref = m_Product.Introducer
                  End If
              End Select
            End If
            GlobalApp.Commission.db.Allocated_Splits.AddAllocated_SplitsRow(_SplitRow)
          End If
        Else
          If m_Splits(_ID).SplitRef <> Nothing Then
            _SplitRow = GlobalApp.Commission.db.Allocated_Splits.FindByReceiptIDAllocatedRefSplitRef(m_ReceiptID, m_AllocatedRow.AllocatedRef, m_Splits(_ID).SplitRef)
            _SplitRow.Delete()
          End If
        End If
      Next

      Me.Close()

    End If
  End Sub

  Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
    ' Leaving without saving needs OK; Cancel in the message keeps the form open.
    If GlobalFunctions.MsgBox("Are you sure you want to exit without saving?", MsgBoxStyle.OKCancel, "The Key", False) = MsgBoxResult.Ok Then
      Me.Close()
    End If
  End Sub

#End Region

#Region "Private methods"
  ''' <summary>
  ''' Clears the name, the amount, the payee names and the percentages; the totals are left for
  ''' CalculateTotals to set.
  ''' </summary>
  Private Sub ResetFields()
    txtClientName.Text = Nothing
    txtAmount.Value = 0
    txtIntroducer.Text = Nothing
    txtAdvisor.Text = Nothing
    txt2ndAdvisor.Text = Nothing
    numIntroducerSplit.Value = 0
    numAdvisorSplit.Value = 0
    num2ndAdvisorSplit.Value = 0
  End Sub
  ''' <summary>
  ''' Each total is the percentage times the payee's base amount divided by 100, the base being the
  ''' value set when the amount box lost focus if above zero, or the amount itself otherwise. The
  ''' payee's fixed payment is then added. Example: 10 percent of 1,000 is 100; with a payment of 25
  ''' the total is 125, and with an amount of 1,000 the remaining shows 875 less the other totals.
  ''' </summary>
  Private Sub CalculateTotals()
    Dim i As Short = 0
    Dim Total As Double = 0
    Dim _Percentages As NumericHandler() = {numIntroducerSplit, numAdvisorSplit, num2ndAdvisorSplit}
    Dim _Amounts As NumericHandler() = {numIntroducerTotal, numAdvisorTotal, num2ndAdvisorTotal}
    Dim _total As Double

    Do
      If (i = 1) And (_GrossCommissionAmount1 > 0) Then
        _total = _Percentages(i).Value * CDbl(_GrossCommissionAmount1) / 100
      ElseIf (i = 2) And (_GrossCommissionAmount2 > 0) Then
        _total = _Percentages(i).Value * CDbl(_GrossCommissionAmount2) / 100
      ElseIf (i = 0) And (_GrossCommissionAmount0 > 0) Then
        _total = _Percentages(i).Value * CDbl(_GrossCommissionAmount0) / 100
      Else
        _total = _Percentages(i).Value * CDbl(txtAmount.GetDecimal) / 100
      End If

      _Amounts(i).Value = FormatCurrency(_total)
      If i = 0 Then
        ' The text is read as a currency amount in the current culture; blank or non-numeric text adds 0.
        Dim _IntroAmount As Decimal
        Decimal.TryParse(Me.txtIntroAmount.Text, Globalization.NumberStyles.Currency, Globalization.CultureInfo.CurrentCulture, _IntroAmount)
        _Amounts(i).Value = _Amounts(i).Value + _IntroAmount
      End If
      If i = 1 Then
        _Amounts(i).Value = _Amounts(i).Value + Me.txtAdvisor1Payment.GetDecimal
      End If
      If i = 2 Then
        _Amounts(i).Value = _Amounts(i).Value + Me.txtAdvisor2Payment.GetDecimal
      End If
      Total = Total + _Amounts(i).Value
      i = i + 1
    Loop Until i > 2

    ' Goes negative when the payee totals exceed the amount.
    numRemainingTotal.Value = txtAmount.GetDecimal - Total
  End Sub
#End Region

#Region "Txt lost focus"
  ''' <summary>
  ''' Totals are recalculated whenever any of the three percentage boxes loses focus.
  ''' </summary>
  Private Sub txtNetworkSplit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntroducerSplit.LostFocus, txtAdvisorSplit.LostFocus, txt2ndAdvisorSplit.LostFocus
    CalculateTotals()
  End Sub
#End Region

#Region "Validation routines "
  ''' <summary>
  ''' Both checks always run, so each failing box gets its own message at once.
  ''' </summary>
  Private Function insValidate() As Boolean
    Dim Valid As Boolean = True

    If txtAmount.GetDecimal = 0 Then
      ErrorProv.SetError(txtAmount, "Please enter a valid amount")
      Valid = False
    End If
    ' Trimmed text equals Nothing when the name is empty or only spaces.
    If txtClientName.Text.Trim = Nothing Then
      ErrorProv.SetError(txtClientName, "Please enter the client name")
      Valid = False
    End If

    Return Valid
  End Function
#End Region

#Region "New NetAmout received and gross amount recalculated"
  ''' <summary>
  ''' Base amounts per payee index; they stay zero until the amount box loses focus, so until then
  ''' CalculateTotals uses the amount itself.
  ''' </summary>
  Dim _GrossCommissionAmount0 As Decimal
  Dim _GrossCommissionAmount1 As Decimal
  Dim _GrossCommissionAmount2 As Decimal

  ''' <summary>
  ''' Recalculates when the payment is validated; the event is never cancelled.
  ''' </summary>
  Private Sub txtAdvisor1Payment_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAdvisor1Payment.Validating
    CalculateTotals()
  End Sub
  Private Sub txtAdvisor2Payment_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAdvisor2Payment.Validating
    CalculateTotals()
  End Sub
#End Region

  ''' <summary>
  ''' A ComsDetail for the commission works out gross and net figures from the new amount. With
  ''' ReconcileGrossAmount set, the amount goes in as the gross; otherwise it goes in as a new
  ''' amount received.
  ''' </summary>
  Private Sub txtAmount_LostFocus(sender As Object, e As EventArgs) Handles txtAmount.LostFocus
    Dim _Detail As New ComsDetail(Me.m_CommissionRow)
    Dim _User As crmDBA.UserData.UsersRow

    If GlobalApp.User.UserSettings.ReconcileGrossAmount Then
      _Detail.TextBoxGrossAmount.Value = txtAmount.Value
      _Detail.UpdateSplitControlsGrossAmount()
    Else
      _Detail.NewAmountReceivedIsDifferentRecalulateGrossAndStore(txtAmount.GetDecimal())
    End If

    ' Without both a product and a commission row, the base amounts keep their earlier values.
    If Not IsNothing(Me.m_Product) AndAlso Not IsNothing(Me.m_CommissionRow) Then
    With Me.m_Product

      _User = GlobalApp.User.db.Users.FindByUserRef(.Advisor)
      If Not IsNothing(_User) Then
        txtAdvisor.Text = _User.User_Name
        ' An advisor whose split basis is "Gross" gets the gross figure; otherwise the net figure
        ' is used, but only when the commission's net amount is not null, else the earlier value
        ' stays.
        If _User.Commission_SplitBasis = "Gross" Then
          _GrossCommissionAmount1 = _Detail.TextBoxGrossAmount.Value
        ElseIf Not m_CommissionRow.IsNet_AmountNull Then
          _GrossCommissionAmount1 = _Detail.NetAmount.Value
        End If

      End If

      _User = GlobalApp.User.db.Users.FindByUserRef(.Advisor2)
      If Not IsNothing(_User) Then
        txt2ndAdvisor.Text = _User.User_Name
        If _User.Commission_SplitBasis = "Gross" Then
          _GrossCommissionAmount2 = _Detail.TextBoxGrossAmount.Value
        ElseIf Not m_CommissionRow.IsNet_AmountNull Then
          _GrossCommissionAmount2 = _Detail.NetAmount.Value
        End If
      Else
        ' With no second advisor found, the base is the net figure.
        _GrossCommissionAmount2 = _Detail.NetAmount.Value
      End If

      ' The introducer's base is always the net figure.
      _GrossCommissionAmount0 = _Detail.NetAmount.Value

    End With
    End If
    _Detail = Nothing
    CalculateTotals()
  End Sub
End Class
