' A Windows Forms user control that edits cover details held as per-sale values on a client
' record, for one or two applicants. LoadData copies each stored value into its control once, and
' SaveData writes every control back under the same key. The cover-for selection decides which
' applicant group boxes are shown and where they sit. The receive-income option decides whether
' the amount, duration and source fields appear. Through IFieldBinding, BindField pushes four
' fields in from outside while IsBindingInProgress is set, and user edits to those fields are
' raised as FieldChange. Several handlers read m_ClientData without a null check, so LoadData must
' run before they fire.
Imports GalnoRix.Intergration

Namespace Insurance
Public Class ASUControl
    Inherits System.Windows.Forms.UserControl
    Implements crm.FactFindNew.IFieldBinding

    ''' <summary>
    ''' Client record stored by LoadData and used afterwards by every handler, by the read-only
    ''' checks and by SaveData.
    ''' </summary>
    Dim m_ClientData As crmDBA.Client
    ''' <summary>
    ''' Set by the first LoadData call. Any later LoadData returns at once, and SaveData writes
    ''' nothing until this is True.
    ''' </summary>
    Private m_Loaded As Boolean
    ''' <summary>
    ''' True only while BindField is writing. Handlers that raise FieldChange check it, so a value
    ''' pushed in from outside is not echoed back as a user change.
    ''' </summary>
    Private IsBindingInProgress As Boolean = False


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Raised only for the four bound fields, with applicant 1 or 2. The type argument tells the
    ''' receiver how to read the value: String for the option and the source text, Double for the
    ''' two numbers.
    ''' </summary>
    Public Event FieldChange(ByVal sender As Object, ByVal intApplicant As Integer, _
        ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pobjValue As Object, _
        ByVal pobjValueType As System.Type) Implements crm.FactFindNew.IFieldBinding.FieldChange

    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements crm.FactFindNew.IFieldBinding.BindField
        ' Set before any control is written, so handlers triggered by these writes find the flag
        ' and raise no FieldChange.
        IsBindingInProgress = True

        Select Case pobjFieldBinding
            Case crm.FactFindNew.FieldBinding.ReceiveIncomeIfUnableToWork
                Select Case pintApplicant
                    Case 1 : optASUrecIncome.SetValue(pobjValue.ToString())
                    Case 2 : optASUrecIncome2.SetValue(pobjValue.ToString())
                End Select

            Case crm.FactFindNew.FieldBinding.HowMuchIncomeIfUnableToWork
                Select Case pintApplicant
                    Case 1 : If pobjValue Is Nothing Then numASUHowMuch.Value = Nothing Else numASUHowMuch.Value = Convert.ToDouble(pobjValue)
                    Case 2 : If pobjValue Is Nothing Then numASUHowMuch2.Value = Nothing Else numASUHowMuch2.Value = Convert.ToDouble(pobjValue)
                End Select

            Case crm.FactFindNew.FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork
                Select Case pintApplicant
                    Case 1 : If pobjValue Is Nothing Then numASUHowLong.Value = Nothing Else numASUHowLong.Value = Convert.ToDouble(pobjValue)
                    Case 2 : If pobjValue Is Nothing Then numASUHowLong2.Value = Nothing Else numASUHowLong2.Value = Convert.ToDouble(pobjValue)
                End Select

            Case crm.FactFindNew.FieldBinding.SourceOfIncomeIfUnableToWork
                Select Case pintApplicant
                    Case 1 : txtASUSource.Text = pobjValue.ToString()
                    Case 2 : txtASUSource2.Text = pobjValue.ToString()
                End Select

        End Select

        ' There is no Try/Finally, so an exception from a conversion above leaves this flag True,
        ' and later user edits then raise no FieldChange.
        IsBindingInProgress = False
    End Sub

    ''' <summary>
    ''' Raised with the new checkbox state each time the required checkbox toggles.
    ''' </summary>
    Public Event ASURequired(ByVal bRequired As Boolean)


    ''' <summary>
    ''' Local read-only flag. Handlers combine it with the client's and the current sale's read-only
    ''' flags each time they recompute enabled states.
    ''' </summary>
    Private mReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Later handlers recompute enabled states from mReadOnly, so the stored value matters
            ' after this call as well as during it.
            crm.ScreenUtils.SetReadOnly(mReadOnly, Me, btnNotes)
        End Set
    End Property

    ''' <summary>
    ''' Runs only once per control. For a single client, the cover-for combo is forced to its first
    ''' item and disabled. For joint clients it takes the stored text. Missing keys simply leave
    ''' whatever the stored value maps to in each control.
    ''' </summary>
    Public Sub LoadData(ByRef ClientData As crmDBA.Client)
        If m_Loaded Then Exit Sub
        m_ClientData = ClientData
        m_Loaded = True

        ' Both materiality options get the current sale's id before their values are loaded below.
        Me.optMatFacts.SalesInfoUID = m_ClientData.CurrentSalesInfoUID
        Me.optMatFacts2.SalesInfoUID = m_ClientData.CurrentSalesInfoUID

        ' Only the exact string "Yes" ticks the box; anything else leaves it as it is. Ticking
        ' fires chkASUreq_CheckedChanged, which reads m_ClientData, so the assignment above must
        ' come first.
        If m_ClientData.GetSalesRelatedValue("ASUselected") = "Yes" Then chkASUreq.Checked = True


        ' cover for
        If m_ClientData.isJoint Then cboASUFor.Text = m_ClientData.GetSalesRelatedValue("ASUCoverFor") Else _
            cboASUFor.SelectedIndex = 0 : cboASUFor.Enabled = False
        ' Type of cover
        cboASUtype.Text = m_ClientData.GetSalesRelatedValue("ASUtype")

        '1st APP
        optASUrecIncome.SetValue(m_ClientData.GetSalesRelatedValue("ASURecIncome"))
        ' Numeric controls are loaded and saved through Text, so the stored strings round-trip
        ' without numeric conversion here.
        numASUHowMuch.Text = m_ClientData.GetSalesRelatedValue("ASUHowMuch")
        numASUHowLong.Text = m_ClientData.GetSalesRelatedValue("ASUHowLongMonths")
        txtASUSource.Text = m_ClientData.GetSalesRelatedValue("ASUSource")
        numASUbenefit.Text = m_ClientData.GetSalesRelatedValue("ASUbenefit")
        cboDeferred.Text = m_ClientData.GetSalesRelatedValue("ASUDeferred")
        ' This value is overwritten at the end of LoadData by the check that cover-for is "Joint".
        numApp1Percent.Enabled = m_ClientData.isJoint
        numApp1Percent.Text = m_ClientData.GetSalesRelatedValue("ASUApp1Cover")
        cboASUfeq.Text = m_ClientData.GetSalesRelatedValue("ASUfeq")
        numASUterm.Text = m_ClientData.GetSalesRelatedValue("ASUterm")
        optMatFacts.SetValue(m_ClientData.GetSalesRelatedValue("ASUMatFacts"))

        '2ND APP
        cboASUType2.Text = m_ClientData.GetSalesRelatedValue("ASUtype_2")
        optASUrecIncome2.SetValue(m_ClientData.GetSalesRelatedValue("ASURecIncome_2"))
        numASUHowMuch2.Text = m_ClientData.GetSalesRelatedValue("ASUHowMuch_2")
        numASUHowLong2.Text = m_ClientData.GetSalesRelatedValue("ASUHowLongMonths_2")
        txtASUSource2.Text = m_ClientData.GetSalesRelatedValue("ASUSource_2")
        numASUBenefit2.Text = m_ClientData.GetSalesRelatedValue("ASUbenefit_2")
        cboDeferred2.Text = m_ClientData.GetSalesRelatedValue("ASUDeferred_2")
        cboASUfeq2.Text = m_ClientData.GetSalesRelatedValue("ASUfeq_2")
        numASUterm2.Text = m_ClientData.GetSalesRelatedValue("ASUterm_2")
        optMatFacts2.SetValue(m_ClientData.GetSalesRelatedValue("ASUMatFacts_2"))

        '' Quotes
        Me.App1AsuQuoteButton.Enabled = FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.Insurance, m_ClientData)
        ' Both quote buttons use the same integration check, so they are always enabled or
        ' disabled together.
        Me.App2AsuQuoteButton.Enabled = FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.Insurance, m_ClientData)

        ' existing protection - some sales specific
        optASUExistProt.SetValue(m_ClientData.GetSalesRelatedValue("ASUExistProt"))

        ' enable controls based on whether joint etc
        Me.numApp1Percent.Enabled = (Me.cboASUFor.Text = "Joint")


    End Sub

    ''' <summary>
    ''' Writes the keys for both applicants whatever the cover-for choice, so values in a hidden
    ''' second-applicant box are still saved. Does nothing before LoadData.
    ''' </summary>
    Public Sub SaveData()
        If Not m_Loaded Then Exit Sub

        ' Stores "Yes" or an empty string, matching the "Yes" test in LoadData.
        If chkASUreq.Checked Then m_ClientData.SetSalesRelatedValue("ASUselected", "Yes") Else _
            m_ClientData.SetSalesRelatedValue("ASUselected", "")

        m_ClientData.SetSalesRelatedValue("ASUCoverFor", cboASUFor.Text)
        m_ClientData.SetSalesRelatedValue("ASUtype", cboASUtype.Text)

        '1ST APP
        m_ClientData.SetSalesRelatedValue("ASURecIncome", optASUrecIncome.GetValueString())
        m_ClientData.SetSalesRelatedValue("ASUHowMuch", numASUHowMuch.Text)
        m_ClientData.SetSalesRelatedValue("ASUHowLongMonths", numASUHowLong.Text)
        m_ClientData.SetSalesRelatedValue("ASUSource", txtASUSource.Text)
        m_ClientData.SetSalesRelatedValue("ASUbenefit", numASUbenefit.Text)
        m_ClientData.SetSalesRelatedValue("ASUDeferred", cboDeferred.Text)
        m_ClientData.SetSalesRelatedValue("ASUApp1Cover", numApp1Percent.Text)
        m_ClientData.SetSalesRelatedValue("ASUfeq", cboASUfeq.Text)
        m_ClientData.SetSalesRelatedValue("ASUterm", numASUterm.Text)
        m_ClientData.SetSalesRelatedValue("ASUMatFacts", optMatFacts.GetValueString())

        '2ND APP
        m_ClientData.SetSalesRelatedValue("ASUtype_2", cboASUType2.Text)
        m_ClientData.SetSalesRelatedValue("ASURecIncome_2", optASUrecIncome2.GetValueString())
        m_ClientData.SetSalesRelatedValue("ASUHowMuch_2", numASUHowMuch2.Text)
        m_ClientData.SetSalesRelatedValue("ASUHowLongMonths_2", numASUHowLong2.Text)
        m_ClientData.SetSalesRelatedValue("ASUSource_2", txtASUSource2.Text)
        m_ClientData.SetSalesRelatedValue("ASUbenefit_2", numASUBenefit2.Text)
        m_ClientData.SetSalesRelatedValue("ASUDeferred_2", cboDeferred2.Text)
        m_ClientData.SetSalesRelatedValue("ASUfeq_2", cboASUfeq2.Text)
        m_ClientData.SetSalesRelatedValue("ASUterm_2", numASUterm2.Text)
        m_ClientData.SetSalesRelatedValue("ASUMatFacts_2", optMatFacts2.GetValueString())

        ' existing protection - some sales specific
        m_ClientData.SetSalesRelatedValue("ASUExistProt", optASUExistProt.GetValueString())
        ' Reloads the option from the value just stored, so the control shows exactly what was
        ' persisted.
        optASUExistProt.SetValue(m_ClientData.GetSalesRelatedValue("ASUExistProt"))
    End Sub

    Private Sub chkASUreq_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkASUreq.CheckedChanged
        EnableDisableControls(Me.grpASU, Me.chkASUreq.Checked)
        ' Enabled only when the control is not read-only, the client is joint and cover-for is
        ' "Joint". This overrides whatever EnableDisableControls just set for this control.
        Me.numApp1Percent.Enabled = (Not Me.ReadOnly) And (m_ClientData.isJoint) And Me.cboASUFor.Text = "Joint"

        RaiseEvent ASURequired(Me.chkASUreq.Checked)
    End Sub

    ''' <summary>
    ''' The effective state is the requested state ANDed with not read-only. Read-only comes from
    ''' mReadOnly, the client flag or the current sale flag. Some children also depend on other
    ''' controls. For example, with enabling requested, nothing read-only and optASUrecIncome
    ''' answering no, numASUHowMuch ends up disabled.
    ''' </summary>
    Private Sub EnableDisableControls(ByRef oContainer As System.Windows.Forms.Control, ByVal bEnabled As Boolean)
        Dim bReadOnly As Boolean = Me.mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        Dim oCtrl As Windows.Forms.Control
        If bEnabled Then
            bEnabled = Not bReadOnly
        End If
        ' Only direct children of oContainer are visited. Controls inside nested containers follow
        ' their container's Enabled state instead.
        For Each oCtrl In oContainer.Controls
            oCtrl.Enabled = bEnabled
            Select Case oCtrl.Name
                Case "numASUHowMuch", "numASUHowLong"
                    If bEnabled Then
                        oCtrl.Enabled = Me.optASUrecIncome.GetValue()
                    End If
                Case "numASUHowMuch2", "numASUHowLong2"
                    If bEnabled Then
                        oCtrl.Enabled = Me.optASUrecIncome2.GetValue()
                    End If
                Case "numApp1Percent"
                    If bEnabled Then
                        oCtrl.Enabled = (Me.cboASUFor.Text = "Joint")
                    End If

            End Select
        Next
        oContainer.Enabled = bEnabled

        ' cover for
        If Not m_ClientData Is Nothing AndAlso m_ClientData.isJoint() Then
            ' For joint clients, cover-for stays editable unless something is read-only, even when
            ' the surrounding group is being disabled.
            Me.cboASUFor.Enabled = Not bReadOnly
        Else
            Me.cboASUFor.Enabled = False
            ' Forces single clients back to the first cover-for item. Setting the index it already
            ' has does not raise SelectedIndexChanged again, so calls from the cover-for handler
            ' do not loop.
            Me.cboASUFor.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNotes.Click
        ' Opens the notes for the current sale under a fixed note key and window title.
        crm.FormValidate.ShowNotes(m_ClientData, "ASU Note", "PPI/ASU Additional Notes", m_ClientData.CurrentSalesInfoUID)
    End Sub

    ''' <summary>
    ''' Reads the first row of the client table. The labels match the cover-for texts. "Joint" adds
    ''' both incomes only when both are present: 30000 and 20000 give 50000, but if either is null
    ''' the result is 0.
    ''' </summary>
    Private Function GetSalary(ByVal app As String) As Decimal
        Dim mClientRow As crmDBA.ClientDataSet.ClientRow = _
        CType(m_ClientData.DB.Client.Rows(0), crmDBA.ClientDataSet.ClientRow)

        If mClientRow Is Nothing Then Return 0.0

        Select Case app
            Case "1st App"
                If mClientRow.IsBasic_Income_1Null Then Return 0 Else Return mClientRow.Basic_Income_1
            Case "2nd App"
                If mClientRow.IsBasic_Income_2Null Then Return 0 Else Return mClientRow.Basic_Income_2
            Case "Joint"
                If mClientRow.IsBasic_Income_1Null Or mClientRow.IsBasic_Income_2Null Then Return 0 Else Return CDec(mClientRow.Basic_Income_1 + mClientRow.Basic_Income_2)
            Case Else
                ' Any other label returns 0.
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' The multiplication happens in Decimal before dividing, so nothing is truncated: income 25000
    ''' at 3 gives 75000 / 100 = 750.
    ''' </summary>
    Private Function CalcPremiumPerYear(ByVal Income As Decimal, ByVal Percentage As Integer) As Decimal
        Return (Income * Percentage) / 100
    End Function

    Private Sub ASU_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' True when a user is logged in. Without one, the buttons keep their designer text and
        ' visibility.
        If crm.GlobalApp.User Is Nothing = False Then
            ' The label comes from the user setting "ButtonLabelASUMPPI" and falls back to
            ' "MPPI/ASU" when the setting is absent.
            Me.App1AsuQuoteButton.Text = crm.GlobalApp.User.GetValue("ButtonLabelASUMPPI", "MPPI/ASU")
            Me.App1AsuQuoteButton.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.Insurance, m_ClientData)

            Me.App2AsuQuoteButton.Text = crm.GlobalApp.User.GetValue("ButtonLabelASUMPPI", "MPPI/ASU")
            Me.App2AsuQuoteButton.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(eIntegrationType.Insurance, m_ClientData)
        End If
    End Sub

    ''' <summary>
    ''' Lays out the applicant boxes for the chosen cover. Single-applicant and "Joint" choices hide
    ''' the unused box and put the shown one at (308, 23). "Both" places box 2 at (514, 23) beside
    ''' it. Unmatched text leaves the layout alone. The income refresh always runs afterwards with a
    ''' Nothing sender, so it raises no FieldChange.
    ''' </summary>
    Private Sub cboASUFor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboASUFor.SelectedIndexChanged
        Dim bReadOnly As Boolean = Me.mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        Select Case Me.cboASUFor.Text
            Case "1st App"
                Me.App2AsuGroupBox.Visible = False
                Me.App2AsuGroupBox.Enabled = False
                ' The hidden box is disabled through EnableDisableControls as well. Its children
                ' stay disabled until a later selection re-enables them.
                Me.EnableDisableControls(Me.App2AsuGroupBox, False)
                Me.App1AsuGroupBox.Location = New Drawing.Point(308, 23)
                Me.App1AsuGroupBox.Visible = True
                Me.App1AsuGroupBox.Enabled = Not bReadOnly
                Me.App1AsuGroupBox.Text = "Applicant 1"
                Me.EnableDisableControls(Me.App1AsuGroupBox, True)

                Me.lblSplit.Visible = False
                Me.numApp1Percent.Visible = False
                Me.numApp1Percent.Enabled = False
            Case "2nd App"
                Me.App1AsuGroupBox.Visible = False
                Me.App1AsuGroupBox.Enabled = False
                Me.EnableDisableControls(Me.App1AsuGroupBox, False)
                Me.App2AsuGroupBox.Location = New Drawing.Point(308, 23)
                Me.App2AsuGroupBox.Visible = True
                Me.App2AsuGroupBox.Enabled = Not bReadOnly
                Me.App2AsuGroupBox.Text = "Applicant 2"
                Me.EnableDisableControls(Me.App2AsuGroupBox, True)

                Me.lblSplit.Visible = False
                Me.numApp1Percent.Visible = False
                Me.numApp1Percent.Enabled = False
            Case "Joint"
                Me.App2AsuGroupBox.Visible = False
                Me.App2AsuGroupBox.Enabled = False
                Me.EnableDisableControls(Me.App2AsuGroupBox, False)
                Me.App1AsuGroupBox.Location = New Drawing.Point(308, 23)
                Me.App1AsuGroupBox.Visible = True
                Me.App1AsuGroupBox.Enabled = Not bReadOnly
                Me.App1AsuGroupBox.Text = "Joint Applicants"
                Me.EnableDisableControls(Me.App1AsuGroupBox, True)

                ' The split label and percentage appear only for joint clients, even when "Joint"
                ' is selected.
                Me.lblSplit.Visible = m_ClientData.isJoint
                Me.numApp1Percent.Visible = m_ClientData.isJoint
                Me.numApp1Percent.Enabled = (Not bReadOnly) And (m_ClientData.isJoint)
            Case "Both"
                Me.App1AsuGroupBox.Location = New Drawing.Point(308, 23)
                Me.App1AsuGroupBox.Visible = True
                Me.App1AsuGroupBox.Enabled = Not bReadOnly
                Me.App1AsuGroupBox.Text = "Applicant 1"
                Me.EnableDisableControls(Me.App1AsuGroupBox, True)
                Me.App2AsuGroupBox.Location = New Drawing.Point(514, 23)
                Me.App2AsuGroupBox.Visible = True
                Me.App2AsuGroupBox.Enabled = Not bReadOnly
                Me.App2AsuGroupBox.Text = "Applicant 2"
                Me.EnableDisableControls(Me.App2AsuGroupBox, True)
                Me.lblSplit.Visible = False
                Me.numApp1Percent.Visible = False
                Me.numApp1Percent.Enabled = False
        End Select
        ' rest are applicant specific
        optASUrecIncome_ValueChanged(Nothing, False)
    End Sub

    ''' <summary>
    ''' The reminder shows only when the option is visible and answered yes, and not in client mode.
    ''' </summary>
    Private Sub optASUExistProt_ValueChanged(ByVal sender As Object, ByVal bChangedValue As Boolean) Handles optASUExistProt.ValueChanged
        If Me.optASUExistProt.Visible And Me.optASUExistProt.GetValue Then
            ' has existing insurance - remember to add info
            If m_ClientData.ClientMode Then
            Else
                crmDBA.DataAccess.MsgBox("Remember to enter details of all existing policies in the Existing Plans tab of the Fact Find.", MsgBoxStyle.Information, "The Key")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes which income-detail controls show. The shared labels depend on the applicants
    ''' that the cover-for choice covers. Each applicant's own fields follow that applicant's answer
    ''' alone, and box visibility hides the other applicant. For example, with cover "2nd App",
    ''' applicant 1 yes and applicant 2 no, the labels are hidden while numASUHowMuch stays visible
    ''' inside its hidden box.
    ''' </summary>
    Private Sub optASUrecIncome_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optASUrecIncome.ValueChanged, optASUrecIncome2.ValueChanged
        If m_ClientData Is Nothing Then Exit Sub
        Dim bApp1Enabled As Boolean
        Dim bApp2Enabled As Boolean
        Dim bReadOnly As Boolean = Me.mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        Dim bBothEnabled As Boolean = False

        If Me.cboASUFor.Text = "Both" Or Me.cboASUFor.Text = "Joint" Or Me.cboASUFor.Text = "1st App" Then
            ' An unanswered option has a DBNull state, so it counts as no. And evaluates both
            ' sides, so GetState is always called.
            bBothEnabled = Me.optASUrecIncome.GetValue() And Not (Me.optASUrecIncome.GetState() Is DBNull.Value)
        End If

        ' The second applicant is checked only when the first has not already turned the shared
        ' labels on.
        If bBothEnabled = False Then
            If Me.cboASUFor.Text = "Both" Or Me.cboASUFor.Text = "2nd App" Then
                bBothEnabled = Me.optASUrecIncome2.GetValue() And Not (Me.optASUrecIncome2.GetState() Is DBNull.Value)
            End If
        End If

        Me.lblHowMuch.Visible = bBothEnabled
        Me.lblHowMuch.Enabled = bBothEnabled
        If Me.lblHowMuch.Enabled Then
            Me.lblHowMuch.Enabled = Not bReadOnly
        End If
        ' The source label only changes visibility. Unlike the other two labels, it is never
        ' disabled for read-only.
        Me.lblWhereFrom.Visible = bBothEnabled

        Me.lblHowLong.Visible = bBothEnabled
        Me.lblHowLong.Enabled = bBothEnabled
        If Me.lblHowLong.Enabled Then
            Me.lblHowLong.Enabled = Not bReadOnly
        End If

        ' Applies the same yes-and-answered test to each applicant separately, without regard to
        ' cover-for.
        bApp1Enabled = Me.optASUrecIncome.GetValue() And Not (Me.optASUrecIncome.GetState() Is DBNull.Value)
        Me.numASUHowMuch.Visible = bApp1Enabled
        Me.numASUHowMuch.Enabled = Not bReadOnly And bApp1Enabled
        Me.numASUHowLong.Visible = bApp1Enabled
        Me.numASUHowLong.Enabled = Not bReadOnly And bApp1Enabled
        Me.lblMonths.Visible = bApp1Enabled
        Me.lblMonths.Enabled = Not bReadOnly And bApp1Enabled
        Me.txtASUSource.Visible = bApp1Enabled
        Me.txtASUSource.Enabled = Not bReadOnly And bApp1Enabled

        bApp2Enabled = Me.optASUrecIncome2.GetValue() And Not (Me.optASUrecIncome2.GetState() Is DBNull.Value)
        Me.numASUHowMuch2.Visible = bApp2Enabled
        Me.numASUHowMuch2.Enabled = Not bReadOnly And bApp2Enabled
        Me.numASUHowLong2.Visible = bApp2Enabled
        Me.numASUHowLong2.Enabled = Not bReadOnly And bApp2Enabled
        Me.lblMonths2.Visible = bApp2Enabled
        Me.lblMonths2.Enabled = Not bReadOnly And bApp2Enabled
        Me.txtASUSource2.Visible = bApp2Enabled
        Me.txtASUSource2.Enabled = Not bReadOnly And bApp2Enabled

        ' Only real option controls raise FieldChange, identified by sender. Internal calls pass
        ' Nothing and raise nothing.
        If Not IsBindingInProgress Then
            If sender Is optASUrecIncome Then
                RaiseEvent FieldChange(Me, 1, crm.FactFindNew.FieldBinding.ReceiveIncomeIfUnableToWork, Me.optASUrecIncome.GetValueString(), Type.GetType("System.String"))
            ElseIf sender Is optASUrecIncome2 Then
                RaiseEvent FieldChange(Me, 2, crm.FactFindNew.FieldBinding.ReceiveIncomeIfUnableToWork, Me.optASUrecIncome2.GetValueString(), Type.GetType("System.String"))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Raised when focus leaves the field, not on each keystroke. The numeric Value is sent with
    ''' type Double.
    ''' </summary>
    Private Sub numASUHowMuch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numASUHowMuch.Leave, numASUHowMuch2.Leave
        If Not IsBindingInProgress Then
            If sender Is numASUHowMuch Then
                RaiseEvent FieldChange(Me, 1, crm.FactFindNew.FieldBinding.HowMuchIncomeIfUnableToWork, Me.numASUHowMuch.Value, Type.GetType("System.Double"))
            ElseIf sender Is numASUHowMuch2 Then
                RaiseEvent FieldChange(Me, 2, crm.FactFindNew.FieldBinding.HowMuchIncomeIfUnableToWork, Me.numASUHowMuch2.Value, Type.GetType("System.Double"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the amount fields, for the duration in months.
    ''' </summary>
    Private Sub numASUHowLong_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numASUHowLong.Leave, numASUHowLong2.Leave
        If Not IsBindingInProgress Then
            If sender Is numASUHowLong Then
                RaiseEvent FieldChange(Me, 1, crm.FactFindNew.FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Me.numASUHowLong.Value, Type.GetType("System.Double"))
            ElseIf sender Is numASUHowLong2 Then
                RaiseEvent FieldChange(Me, 2, crm.FactFindNew.FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Me.numASUHowLong2.Value, Type.GetType("System.Double"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the text as typed, possibly empty, with type String.
    ''' </summary>
    Private Sub txtASUSource_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtASUSource.Leave, txtASUSource2.Leave
        If Not IsBindingInProgress Then
            If sender Is txtASUSource Then
                RaiseEvent FieldChange(Me, 1, crm.FactFindNew.FieldBinding.SourceOfIncomeIfUnableToWork, Me.txtASUSource.Text, Type.GetType("System.String"))
            ElseIf sender Is txtASUSource2 Then
                RaiseEvent FieldChange(Me, 2, crm.FactFindNew.FieldBinding.SourceOfIncomeIfUnableToWork, Me.txtASUSource2.Text, Type.GetType("System.String"))
            End If
        End If
    End Sub

End Class
End Namespace
