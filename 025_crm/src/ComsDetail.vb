Imports crmDBA

''' <summary>
''' One commission of a product: what the provider pays (gross), the splits taken from it in
''' sequence (network, packager: a fee plus a percentage of the gross, the loan or what is left
''' after the splits above), the net that remains, and what was paid. The row is loaded when the
''' form is built, so the gross/net arithmetic is also usable without showing the form.
''' </summary>
Public Class ComsDetail

    Public m_CommsRec As ClientDataSet.CommissionsRow
    Private m_LoanAmount As Integer
    Private m_SplitRows As New List(Of ClientDataSet.CommissionSplitRow)
    Private m_SplitControls As New List(Of CommissionSplitDetail)
    ''' <summary>
    ''' Stops the split controls' ValueChanged, raised while the bases are handed down, from
    ''' starting another recalculation.
    ''' </summary>
    Private m_Recalculating As Boolean = False

    Public Sub New(ByVal productID As String, ByVal comID As String, ByVal loanAmount As Integer)
        Me.New(GlobalApp.ClientData.DB.Commissions.FindByClientRefProductIDID(GlobalApp.ClientData.ClientRef, productID, comID))
        m_LoanAmount = loanAmount
        For Each ctl As CommissionSplitDetail In m_SplitControls
            ctl.LoanAmount = m_LoanAmount
        Next
        UpdateSplitControlsGrossAmount()
    End Sub

    ''' <summary>
    ''' Nothing gives an empty form whose net is its gross.
    ''' </summary>
    Public Sub New(ByVal CommissionRow As ClientDataSet.CommissionsRow)
        MyBase.New()
        InitializeComponent()
        m_CommsRec = CommissionRow
        LoadData()
    End Sub

    Private Sub LoadData()
        If m_CommsRec Is Nothing Then Exit Sub
        With m_CommsRec
            If GlobalApp.Commission IsNot Nothing Then GlobalApp.Commission.FillProviderCombo(cboProvider, DataAccess.dbnonull(.Item("Provider")))
            cboProvider.Text = DataAccess.dbnonull(.Item("Provider"))
            cboBasis.Text = DataAccess.dbnonull(.Item("Basis"))
            txtDescription.Text = DataAccess.dbnonull(.Item("Description"))
            If Not IsDBNull(.Item("Due_Date")) Then dteDueDate.DateValue = .Due_Date
            If Not IsDBNull(.Item("Gross_Amount")) Then TextBoxGrossAmount.Value = CDbl(.Gross_Amount)
            If Not IsDBNull(.Item("Process_Splits")) Then chkProcessSplits.Checked = .Process_Splits
            If Not IsDBNull(.Item("Due_Amount")) Then DueAmount.Value = .Due_Amount
            If Not IsDBNull(.Item("Renewal_Regular")) Then chkRenewal.Checked = .Renewal_Regular
            cboFrequency.Text = DataAccess.dbnonull(.Item("Frequency"))
            If Not IsDBNull(.Item("End_Date")) Then dteEndDate.DateValue = .End_Date
            If Not IsDBNull(.Item("Paid_Date")) Then dtePaidDate.DateValue = .Paid_Date
            If Not IsDBNull(.Item("Paid_Amount")) Then PaidAmount.Value = .Paid_Amount
            cboPaidMethod.Text = DataAccess.dbnonull(.Item("Paid_Method"))
            txtReason.Text = DataAccess.dbnonull(.Item("Commission_Reason"))
        End With

        For Each row As ClientDataSet.CommissionSplitRow In GlobalApp.ClientData.DB.CommissionSplit.Select("CommissionID = " & DataAccess.dbS(m_CommsRec.ID), "Seq")
            AddSplitControl(row)
        Next
        UpdateSplitControlsGrossAmount()
    End Sub

    Private Sub AddSplitControl(ByVal row As ClientDataSet.CommissionSplitRow)
        Dim ctl As New CommissionSplitDetail
        ctl.LoanAmount = m_LoanAmount
        m_SplitRows.Add(row)
        m_SplitControls.Add(ctl)
        PanelSplits.Controls.Add(ctl)
        m_Recalculating = True
        ctl.LoadData(row)
        m_Recalculating = False
        AddHandler ctl.ValueChanged, AddressOf Split_ValueChanged
    End Sub

    Private Sub Split_ValueChanged(ByVal sender As Object, ByVal Amount As Decimal)
        If Not m_Recalculating Then UpdateSplitControlsGrossAmount()
    End Sub

    ''' <summary>
    ''' Hands the gross down the splits in sequence, each "after above deduction" split taking what
    ''' the splits before it left, and shows what remains as the net.
    ''' </summary>
    Public Sub UpdateSplitControlsGrossAmount()
        NetAmount.Value = CDbl(NetForGross(TextBoxGrossAmount.GetDecimal))
    End Sub

    Private Function NetForGross(ByVal gross As Decimal) As Decimal
        Dim remaining As Decimal = gross
        m_Recalculating = True
        Try
            For Each ctl As CommissionSplitDetail In m_SplitControls
                ctl.LastAmount = remaining
                ctl.GrossAmount = gross
                If chkProcessSplits.Checked Then remaining -= ctl.TotalAmount
            Next
        Finally
            m_Recalculating = False
        End Try
        Return remaining
    End Function

    ''' <summary>
    ''' The provider paid a different net than expected: the gross that gives this net after the
    ''' same splits is worked out and stored on the commission, keeping the first gross and due
    ''' amounts as the originals. Every split is a fixed sum plus a share of the gross or of what
    ''' is left, so the net is a straight line in the gross and two points fix it.
    ''' </summary>
    Public Sub NewAmountReceivedIsDifferentRecalulateGrossAndStore(ByVal NewNetAmount As Decimal)
        Dim netAtZero As Decimal = NetForGross(0D)
        Dim netAtOne As Decimal = NetForGross(1D)
        Dim slope As Decimal = netAtOne - netAtZero
        Dim gross As Decimal = NewNetAmount
        If slope <> 0D Then gross = Decimal.Round((NewNetAmount - netAtZero) / slope, 2)

        TextBoxGrossAmount.Value = CDbl(gross)
        UpdateSplitControlsGrossAmount()

        If m_CommsRec Is Nothing Then Exit Sub
        With m_CommsRec
            If IsDBNull(.Item("Original_Gross_Amount")) AndAlso Not IsDBNull(.Item("Gross_Amount")) Then .Original_Gross_Amount = .Gross_Amount
            If IsDBNull(.Item("Original_Due_Amount")) AndAlso Not IsDBNull(.Item("Due_Amount")) Then .Original_Due_Amount = CDec(.Due_Amount)
            .Gross_Amount = gross
            .Net_Amount = NewNetAmount
        End With
        SaveSplits()
    End Sub

    Private Sub SaveSplits()
        For i As Integer = 0 To m_SplitControls.Count - 1
            Dim row As ClientDataSet.CommissionSplitRow = m_SplitRows(i)
            m_SplitControls(i).SaveData(row)
            row.Seq = i + 1
            If row.RowState = DataRowState.Detached Then GlobalApp.ClientData.DB.CommissionSplit.AddCommissionSplitRow(row)
        Next
    End Sub

    Private Sub SaveData()
        UpdateSplitControlsGrossAmount()
        With m_CommsRec
            DataAccess.updateString(m_CommsRec, "Provider", cboProvider.Text)
            DataAccess.updateString(m_CommsRec, "Basis", cboBasis.Text)
            DataAccess.updateString(m_CommsRec, "Description", txtDescription.Text)
            DataAccess.updateDate(m_CommsRec, "Due_Date", dteDueDate.DateString)
            DataAccess.updateNumeric(m_CommsRec, "Gross_Amount", TextBoxGrossAmount.GetDecimal.ToString)
            .Process_Splits = chkProcessSplits.Checked
            DataAccess.updateNumeric(m_CommsRec, "Net_Amount", NetAmount.GetDecimal.ToString)
            DataAccess.updateNumeric(m_CommsRec, "Due_Amount", DueAmount.GetDecimal.ToString)
            .Renewal_Regular = chkRenewal.Checked
            DataAccess.updateString(m_CommsRec, "Frequency", cboFrequency.Text)
            DataAccess.updateDate(m_CommsRec, "End_Date", dteEndDate.DateString)
            DataAccess.updateDate(m_CommsRec, "Paid_Date", dtePaidDate.DateString)
            DataAccess.updateNumeric(m_CommsRec, "Paid_Amount", PaidAmount.GetDecimal.ToString)
            DataAccess.updateString(m_CommsRec, "Paid_Method", cboPaidMethod.Text)
            DataAccess.updateString(m_CommsRec, "Commission_Reason", txtReason.Text)
        End With
        SaveSplits()
        If GlobalApp.Commission IsNot Nothing Then GlobalApp.Commission.UpdateProviderList(cboProvider.Text)
    End Sub

    Private Sub ComsDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new commission's amount due follows its net until one is typed.
        If m_CommsRec Is Nothing Then
            btnOK.Enabled = False
        ElseIf m_CommsRec.RowState = DataRowState.Added AndAlso DueAmount.GetDecimal = 0 Then
            DueAmount.Value = NetAmount.Value
        End If
        Me.ReadOnlyForm = GlobalApp.ClientData.ClientReadOnly
    End Sub

    Private WriteOnly Property ReadOnlyForm() As Boolean
        Set(ByVal value As Boolean)
            ScreenUtils.SetReadOnly(value, Me, btnCancel)
            btnOK.Enabled = Not value AndAlso m_CommsRec IsNot Nothing
        End Set
    End Property

    Private Sub btnAddSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSplit.Click
        Dim row As ClientDataSet.CommissionSplitRow = GlobalApp.ClientData.DB.CommissionSplit.NewCommissionSplitRow
        row.UID = DataAccess.uniqueKey()
        row.ClientRef = m_CommsRec.ClientRef
        row.CommissionID = m_CommsRec.ID
        row.Seq = m_SplitRows.Count + 1
        AddSplitControl(row)
        UpdateSplitControlsGrossAmount()
    End Sub

    Private Sub TextBoxGrossAmount_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxGrossAmount.Validated, chkProcessSplits.CheckedChanged
        UpdateSplitControlsGrossAmount()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveData()
    End Sub

End Class
