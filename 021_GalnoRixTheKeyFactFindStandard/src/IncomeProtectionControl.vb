' Shows and edits the income protection section of a fact find for one or two applicants, reading
' from the client record given to LoadData and writing back in SaveData through named
' sales-related values. LoadData runs once per instance and must come first, since most handlers
' read m_ClientData. Four receive-income questions also pass through IFieldBinding: edits leave as
' FieldChange events tagged with applicant 1 or 2, and host values arrive through BindField, which
' sets IsBindingInProgress so they are not echoed back. The cover-for combo picks which applicant
' group boxes appear, and the handlers recompute visibility from the tri-state answers and
' read-only flags.
Imports crm.FactFindNew
Imports crm
Namespace Insurance
Public Class IncomeProtectionControl
    Inherits System.Windows.Forms.UserControl
    Implements IFieldBinding

    ''' <summary>
    ''' Client record given to LoadData. Nearly every handler reads its read-only flags or
    ''' sales-related values, so they expect LoadData to have run; optIPrecIncome_ValueChanged is
    ''' the only handler that returns early while it is still Nothing.
    ''' </summary>
    Private m_ClientData As crmDBA.Client

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Set by the first LoadData call. Later LoadData calls return at once and keep the first
    ''' client, and SaveData does nothing until this is True.
    ''' </summary>
    Private m_Loaded As Boolean

#Region " Control Bindings "

    ''' <summary>
    ''' True only while BindField is running. The receive-income handler and the Leave handlers test
    ''' it, so a value pushed in by the host is not raised straight back out as a FieldChange.
    ''' </summary>
    Dim IsBindingInProgress As Boolean = False
    ''' <summary>
    ''' Routes a value pushed by the host to applicant 1's or applicant 2's control for one of four
    ''' bindings. Any other binding or applicant number falls through both Select blocks and changes
    ''' nothing. Option and text values go through ToString, and numeric values go through CDbl
    ''' unless they are Nothing.
    ''' </summary>
    Public Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements crm.FactFindNew.IFieldBinding.BindField

        ' Set before any control is touched, so the change handlers that fire from the assignments
        ' below skip raising FieldChange.
        IsBindingInProgress = True

        Select Case pobjFieldBinding

            Case FieldBinding.ReceiveIncomeIfUnableToWork

                Select Case pintApplicant
                    Case 1
                        ' Option answers arrive as strings, in the same form that
                        ' optIPrecIncome_ValueChanged sends out through GetValueString.
                        Me.optIPrecIncome.SetValue(pobjValue.ToString)
                    Case 2
                        Me.optIPrecIncome2.SetValue(pobjValue.ToString)
                End Select

            Case FieldBinding.HowMuchIncomeIfUnableToWork

                Select Case pintApplicant
                    Case 1
                        ' CDbl(Nothing) would yield 0, so Nothing is handled separately and an
                        ' absent amount does not turn into zero. A string such as "1500" becomes
                        ' 1500.0.
                        If (pobjValue Is Nothing) Then
                            Me.numIPHowMuch.Value = Nothing
                        Else
                            Me.numIPHowMuch.Value = CDbl(pobjValue)
                        End If
                    Case 2
                        If (pobjValue Is Nothing) Then
                            Me.numIPHowMuch2.Value = Nothing
                        Else
                            Me.numIPHowMuch2.Value = CDbl(pobjValue)
                        End If
                End Select

            Case FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork

                Select Case pintApplicant
                    Case 1
                        ' Same null handling as the amount: a months count such as "12" is stored
                        ' as 12.0, and Nothing is kept apart from 0.
                        If (pobjValue Is Nothing) Then
                            Me.numIPHowLong.Value = Nothing
                        Else
                            Me.numIPHowLong.Value = CDbl(pobjValue)
                        End If
                    Case 2
                        If (pobjValue Is Nothing) Then
                            Me.numIPHowLong2.Value = Nothing
                        Else
                            Me.numIPHowLong2.Value = CDbl(pobjValue)
                        End If
                End Select

            Case FieldBinding.SourceOfIncomeIfUnableToWork

                Select Case pintApplicant
                    Case 1
                        ' Source text is copied as is, so the value is expected to be non-null for
                        ' this binding.
                        Me.txtIPSource.Text = pobjValue.ToString
                    Case 2
                        Me.txtIPSource2.Text = pobjValue.ToString
                End Select

        End Select

        IsBindingInProgress = False

    End Sub

    ''' <summary>
    ''' Raised with this control, the applicant number (1 or 2), the binding, the value and its
    ''' type. The Leave handlers, the receive-income handler and the migration in LoadData all raise
    ''' it.
    ''' </summary>
    Public Event FieldChange As crm.FactFindNew.IFieldBinding.FieldChangeEventHandler Implements crm.FactFindNew.IFieldBinding.FieldChange

    ''' <summary>
    ''' Set through the ReadOnly property. Each visibility routine ORs it with the client's
    ''' ClientReadOnly and IsCurrentSaleReadOnly, so any one of the three flags keeps inputs
    ''' disabled.
    ''' </summary>
    Private mReadOnly As Boolean = False

#End Region

#Region " YesNoDontKnow Event Handlers "

    ''' <summary>
    ''' Shows a reminder to record existing policies when the existing-protection question is
    ''' answered yes while it is visible. Nothing is shown when the client record is in ClientMode.
    ''' </summary>
    Private Sub optIPExistProt_ValueChanged(ByVal sender As Object, ByVal bChangedValue As Boolean) Handles optIPExistProt.ValueChanged
        If Me.optIPExistProt.Visible And Me.optIPExistProt.GetValue Then
            If Not m_ClientData.ClientMode Then
                crmDBA.DataAccess.MsgBox("Remember to enter details of all existing policies in the Existing Plans tab of the Fact Find.", MsgBoxStyle.Information, "The Key")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both receive-income option controls, and also called directly by
    ''' cboIPfor_SelectedIndexChanged with a Nothing sender. It sets the visibility of each
    ''' applicant's amount, months and source inputs from that applicant's own answer. It sets the
    ''' shared labels from the cover-for choice, then reports the change unless the sender is
    ''' Nothing or a binding is in progress.
    ''' </summary>
    Private Sub optIPrecIncome_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optIPrecIncome.ValueChanged, optIPrecIncome2.ValueChanged
        If m_ClientData Is Nothing Then Return
        Dim bShow, bShow2, bReadOnly, bHowMuch As Boolean
        ' Any of the three read-only sources makes the whole section read-only.
        bReadOnly = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()

        ' The shared labels follow only the applicants actually covered. Applicant 1's answer
        ' counts for Both, Joint or 1st App, and applicant 2's counts for Both or 2nd App. For
        ' example, with 2nd App chosen and only applicant 1 answering yes, both tests are false
        ' and the labels stay hidden.
        bHowMuch = False
        If cboIPfor.Text = "Both" Or cboIPfor.Text = "Joint" Or cboIPfor.Text = "1st App" Then
            ' An answer counts as yes only when GetValue is True and the state is not DBNull, so
            ' an unanswered option never counts.
            bHowMuch = (Me.optIPrecIncome.GetValue And Not Me.optIPrecIncome.GetState Is DBNull.Value)
        End If
        If bHowMuch = False AndAlso (cboIPfor.Text = "Both" Or cboIPfor.Text = "2nd App") Then
            bHowMuch = (Me.optIPrecIncome2.GetValue And Not Me.optIPrecIncome2.GetState Is DBNull.Value)
        End If

        Me.lblHowMuch.Visible = bHowMuch
        Me.lblHowMuch.Enabled = bHowMuch
        ' Enabled starts out equal to visibility and is then cleared for read-only, so a shown
        ' label can still appear disabled.
        If Me.lblHowMuch.Enabled Then
            Me.lblHowMuch.Enabled = Not bReadOnly
        End If

        Me.lblWhereFrom.Visible = bHowMuch
        Me.lblHowLong.Visible = bHowMuch
        Me.lblHowLong.Enabled = bHowMuch
        If Me.lblHowLong.Enabled Then
            Me.lblHowLong.Enabled = Not bReadOnly
        End If

        ' Each applicant's inputs follow only that applicant's own answer. Whether they are
        ' actually seen also depends on the group box that cboIPfor_SelectedIndexChanged shows or
        ' hides.
        bShow = Me.optIPrecIncome.GetValue And Not Me.optIPrecIncome.GetState Is DBNull.Value
        Me.numIPHowMuch.Visible = bShow
        Me.numIPHowMuch.Enabled = Not (bReadOnly) And bShow
        Me.numIPHowLong.Visible = bShow
        Me.numIPHowLong.Enabled = Not (bReadOnly) And bShow
        Me.lblMonths.Visible = bShow
        Me.lblMonths.Enabled = Not (bReadOnly) And bShow
        Me.txtIPSource.Visible = bShow
        Me.txtIPSource.Enabled = Not (bReadOnly) And bShow

        bShow2 = Me.optIPrecIncome2.GetValue And Not Me.optIPrecIncome2.GetState Is DBNull.Value
        Me.numIPHowMuch2.Visible = bShow2
        Me.numIPHowMuch2.Enabled = Not (bReadOnly) And bShow2
        Me.numIPHowLong2.Visible = bShow2
        Me.numIPHowLong2.Enabled = Not (bReadOnly) And bShow2
        Me.lblMonths2.Visible = bShow2
        Me.lblMonths2.Enabled = Not (bReadOnly) And bShow2
        Me.txtIPSource2.Visible = bShow2
        Me.txtIPSource2.Enabled = Not (bReadOnly) And bShow2

        ' The sender is compared by reference to choose the applicant. A call with a Nothing
        ' sender, as made from cboIPfor_SelectedIndexChanged, matches neither branch and raises
        ' nothing.
        If Not IsBindingInProgress Then
            'Using a nulltable OptionYesNo.  Need to send DB null value if null - because
            'we get a casting error if we try to set an int or string field to the string "" 
            'via the business object's SetSalesRelatedValue method.
            If sender Is optIPrecIncome Then
                RaiseEvent FieldChange(Me, 1, FieldBinding.ReceiveIncomeIfUnableToWork, Me.optIPrecIncome.GetValueString, Type.GetType("System.String"))

            ElseIf sender Is optIPrecIncome2 Then
                RaiseEvent FieldChange(Me, 2, FieldBinding.ReceiveIncomeIfUnableToWork, Me.optIPrecIncome2.GetValueString, Type.GetType("System.String"))
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Toggling the required box enables or disables every direct child of grpIncomeProt, subject
    ''' to read-only, and tells the host through IncomeProtectionRequired.
    ''' </summary>
    Private Sub chkIncomeProtReq_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncomeProtReq.CheckedChanged
        Me.EnableDisableControls(grpIncomeProt, chkIncomeProtReq.Checked)
        RaiseEvent IncomeProtectionRequired(chkIncomeProtReq.Checked)
    End Sub

    ''' <summary>
    ''' Sets Enabled on each direct child of oContainer, then applies per-control exceptions, and
    ''' finally sets the container itself. A request to enable becomes a disable when any read-only
    ''' flag is set. It reads m_ClientData first, so it relies on LoadData having assigned it.
    ''' </summary>
    Private Sub EnableDisableControls(ByRef oContainer As System.Windows.Forms.Control, ByVal bEnabled As Boolean)
        Dim bReadOnly As Boolean = mReadOnly Or (m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly())
        If bEnabled Then
            bEnabled = Not bReadOnly
        End If
        Dim ctl As System.Windows.Forms.Control
        For Each ctl In oContainer.Controls
            ctl.Enabled = bEnabled
            Select Case ctl.Name
                Case "numIPHowMuch", "numIPHowLong"
                    ' The amount and months boxes stay disabled while their applicant's GetValue
                    ' is False, even when the group is being enabled. For example, enabling with
                    ' optIPrecIncome set to no leaves numIPHowMuch disabled.
                    If bEnabled AndAlso Not optIPrecIncome.GetValue Then
                        ctl.Enabled = False
                    End If
                Case "numIPHowMuch2", "numIPHowLong2"
                    If bEnabled AndAlso Not optIPrecIncome2.GetValue Then
                        ctl.Enabled = False
                    End If
                ' An increase-rate combo is editable only when its own basis reads Increasing, the
                ' same rule cboIPBasis_SelectedIndexChanged applies.
                Case "cboIPIncrease"
                    If bEnabled AndAlso cboIPBasis.Text <> "Increasing" Then
                        ctl.Enabled = False
                    End If
                Case "cboIPIncrease2"
                    If bEnabled AndAlso cboIPBasis2.Text <> "Increasing" Then
                        ctl.Enabled = False
                    End If
            End Select
        Next
        ' The container is set after its children, so a disabled container also blocks any
        ' children left enabled above.
        oContainer.Enabled = bEnabled
        ' The cover-for combo is editable only for joint clients; otherwise it is locked to its
        ' first item. Changing SelectedIndex can fire cboIPfor_SelectedIndexChanged, which calls
        ' back into this method.
        If Not m_ClientData Is Nothing AndAlso m_ClientData.isJoint() Then
            cboIPfor.Enabled = Not bReadOnly
        Else
            cboIPfor.Enabled = False
            cboIPfor.SelectedIndex = 0
        End If
    End Sub

#Region " Numberbox LeaveEventHandlers "
    ''' <summary>
    ''' Reports the amount when focus leaves either amount box, choosing the applicant by which box
    ''' raised the event. The value goes out typed as Double.
    ''' </summary>
    Private Sub numIPHowMuch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numIPHowMuch.Leave, numIPHowMuch2.Leave
        If IsBindingInProgress Then
            Exit Sub
        End If
        If sender Is numIPHowMuch Then
            RaiseEvent FieldChange(Me, 1, FieldBinding.HowMuchIncomeIfUnableToWork, numIPHowMuch.Value, Type.GetType("System.Double"))
        ElseIf sender Is numIPHowMuch2 Then
            RaiseEvent FieldChange(Me, 2, FieldBinding.HowMuchIncomeIfUnableToWork, numIPHowMuch2.Value, Type.GetType("System.Double"))
        End If
    End Sub
    ''' <summary>
    ''' Same as the amount handler, but for the months boxes and the months binding.
    ''' </summary>
    Private Sub numIPHowLong_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numIPHowLong.Leave, numIPHowLong2.Leave
        If IsBindingInProgress Then
            Exit Sub
        End If
        If sender Is numIPHowLong Then
            RaiseEvent FieldChange(Me, 1, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, numIPHowLong.Value, Type.GetType("System.Double"))
        ElseIf sender Is numIPHowLong2 Then
            RaiseEvent FieldChange(Me, 2, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, numIPHowLong2.Value, Type.GetType("System.Double"))
        End If
    End Sub
#End Region

#Region " TextBox LeaveEventHandlers "
    ''' <summary>
    ''' Reports the source text for the applicant whose box lost focus. An empty box is sent as an
    ''' empty string, not as Nothing.
    ''' </summary>
    Private Sub txtIPSource_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPSource.Leave, txtIPSource2.Leave
        If IsBindingInProgress Then
            Exit Sub
        End If
        If sender Is txtIPSource Then
            RaiseEvent FieldChange(Me, 1, FieldBinding.SourceOfIncomeIfUnableToWork, txtIPSource.Text, Type.GetType("System.String"))
        ElseIf sender Is txtIPSource2 Then
            RaiseEvent FieldChange(Me, 2, FieldBinding.SourceOfIncomeIfUnableToWork, txtIPSource2.Text, Type.GetType("System.String"))
        End If
    End Sub
#End Region

#Region "LoadData and SaveData"

    ''' <summary>
    ''' Takes the client record once, migrates two retired stored values, raises FieldChange for
    ''' migrated or cleared answers, and then fills every control from sales-related values. The
    ''' order matters. cboIPfor is set before the migration because the migration branches on its
    ''' text. The migration writes sales values before the controls read them further down.
    ''' </summary>
    Public Sub LoadData(ByRef ClientData As crmDBA.Client)

        If m_Loaded Then Return

        ' Assigned before any control is touched, because the change handlers triggered by the
        ' assignments below read it.
        m_ClientData = ClientData
        m_Loaded = True

        ' set up salesinfouid
        Me.optIPMaterialFacts.SalesInfoUID = Me.m_ClientData.CurrentSalesInfoUID
        ' Both material-facts controls get the current sales info UID before their values are set
        ' further down.
        Me.optIPMaterialFacts2.SalesInfoUID = Me.m_ClientData.CurrentSalesInfoUID

        ' Only the exact string Yes ticks the box. Ticking raises chkIncomeProtReq_CheckedChanged
        ' and so EnableDisableControls, which is why m_ClientData is assigned first.
        If m_ClientData.GetSalesRelatedValue("IPselected") = "Yes" Then
            Me.chkIncomeProtReq.Checked = True
        End If

        ' Joint clients get their stored cover-for text. Other clients are fixed at the first item
        ' with the combo disabled, matching what EnableDisableControls does.
        If m_ClientData.isJoint() Then
            Me.cboIPfor.Text = m_ClientData.GetSalesRelatedValue("IPcoverFor")
        Else
            Me.cboIPfor.SelectedIndex = 0
            Me.cboIPfor.Enabled = False
        End If


        'Contained old data string that is no longer used because the MB calc was better.  
        'Migrate data to a note and remove old data.
        Dim sIPHowLong As String = m_ClientData.GetSalesRelatedValue("IPHowLong").Trim()

        ' A non-empty legacy IPHowLong value triggers a one-off migration. Val reads the leading
        ' number, so "5 years" gives 5 and "five" gives 0. Assigning the Double to an Integer
        ' rounds, so "3.7" becomes 4.
        If Not sIPHowLong = String.Empty Then

            Dim iYears As Integer = Val(sIPHowLong)

            ' A positive number is written into the amount value of the covered applicant or
            ' applicants and then pushed out through FieldChange. Zero or a negative number takes
            ' the Else branch, which pushes empty amounts and records that the migration was not
            ' possible.
            If iYears > 0 Then

                'Migrate the years to the number of months
                If cboIPfor.Text.Equals("2nd App") Then
                    ' Only applicant 2 is covered, so the number goes to applicant 2's amount.
                    ' Applicant 1's stored answers are reset and cleared further down.
                    m_ClientData.SetSalesRelatedValue("IPHowMuch_2", iYears.ToString())
                    ' Each stored value is read back after writing, and an empty string becomes
                    ' Nothing, so the Double binding gets no value instead of "". For example, an
                    ' empty IPHowLongMonths_2 gives Nothing, while IPHowMuch_2, just set from 5,
                    ' gives "5".
                    Dim dMigratedHowMuch_2 As String = IIf(m_ClientData.GetSalesRelatedValue("IPHowMuch_2").Equals(String.Empty), Nothing, m_ClientData.GetSalesRelatedValue("IPHowMuch_2"))
                    Dim dMigratedHowLong_2 As String = IIf(m_ClientData.GetSalesRelatedValue("IPHowLongMonths_2").Equals(String.Empty), Nothing, m_ClientData.GetSalesRelatedValue("IPHowLongMonths_2"))

                    RaiseEvent FieldChange(Me, 2, FieldBinding.ReceiveIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPRecIncome_2"), GetType(System.String))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowMuchIncomeIfUnableToWork, dMigratedHowMuch_2, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, dMigratedHowLong_2, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.SourceOfIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPSource_2"), GetType(System.String))

                    'Remove the old data - we dont need it anymore
                    optIPrecIncome.Reset()
                    ' The applicant not covered has its option reset and all four stored answers
                    ' blanked. Matching empty FieldChange events follow so the host's copy agrees.
                    m_ClientData.SetSalesRelatedValue("IPRecIncome", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPHowMuch", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPHowLongMonths", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPSource", String.Empty)

                    RaiseEvent FieldChange(Me, 1, FieldBinding.ReceiveIncomeIfUnableToWork, String.Empty, GetType(System.String))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowMuchIncomeIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.SourceOfIncomeIfUnableToWork, String.Empty, GetType(System.String))
                    'End Remove the old data
                ElseIf cboIPfor.Text.Equals("Both") Then
                    ' Both applicants are covered, so the same number goes into both amount
                    ' values. Each applicant's four answers are pushed out and nothing is cleared.
                    m_ClientData.SetSalesRelatedValue("IPHowMuch", iYears.ToString())
                    m_ClientData.SetSalesRelatedValue("IPHowMuch_2", iYears.ToString())

                    Dim dMigratedHowMuch_1 As String = IIf(m_ClientData.GetSalesRelatedValue("IPHowMuch").Equals(String.Empty), Nothing, m_ClientData.GetSalesRelatedValue("IPHowMuch"))
                    Dim dMigratedHowLong_1 As String = IIf(m_ClientData.GetSalesRelatedValue("IPHowLongMonths").Equals(String.Empty), Nothing, m_ClientData.GetSalesRelatedValue("IPHowLongMonths"))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.ReceiveIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPRecIncome"), GetType(System.String))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowMuchIncomeIfUnableToWork, dMigratedHowMuch_1, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, dMigratedHowLong_1, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.SourceOfIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPSource"), GetType(System.String))

                    ' The applicant 1 variables are reused here to carry applicant 2's values.
                    dMigratedHowMuch_1 = IIf(m_ClientData.GetSalesRelatedValue("IPHowMuch_2").Equals(String.Empty), Nothing, m_ClientData.GetSalesRelatedValue("IPHowMuch_2"))
                    dMigratedHowLong_1 = IIf(m_ClientData.GetSalesRelatedValue("IPHowLongMonths_2").Equals(String.Empty), Nothing, m_ClientData.GetSalesRelatedValue("IPHowLongMonths_2"))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.ReceiveIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPRecIncome_2"), GetType(System.String))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowMuchIncomeIfUnableToWork, dMigratedHowMuch_1, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, dMigratedHowLong_1, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.SourceOfIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPSource_2"), GetType(System.String))
                Else
                    ' Any other cover-for text, including Joint and 1st App, keeps applicant 1 and
                    ' clears applicant 2.
                    m_ClientData.SetSalesRelatedValue("IPHowMuch", iYears.ToString())
                    Dim dMigratedHowMuch As String = IIf(m_ClientData.GetSalesRelatedValue("IPHowMuch").Equals(String.Empty), Nothing, m_ClientData.GetSalesRelatedValue("IPHowMuch"))
                    Dim dMigratedHowLong As String = IIf(m_ClientData.GetSalesRelatedValue("IPHowLongMonths").Equals(String.Empty), Nothing, m_ClientData.GetSalesRelatedValue("IPHowLongMonths"))

                    RaiseEvent FieldChange(Me, 1, FieldBinding.ReceiveIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPRecIncome"), GetType(System.String))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowMuchIncomeIfUnableToWork, dMigratedHowMuch, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, dMigratedHowLong, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.SourceOfIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPSource"), GetType(System.String))

                    'Remove the old data - we dont need it anymore
                    optIPrecIncome2.Reset()
                    m_ClientData.SetSalesRelatedValue("IPRecIncome_2", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPHowMuch_2", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPHowLongMonths_2", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPSource_2", String.Empty)

                    RaiseEvent FieldChange(Me, 2, FieldBinding.ReceiveIncomeIfUnableToWork, String.Empty, GetType(System.String))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowMuchIncomeIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.SourceOfIncomeIfUnableToWork, String.Empty, GetType(System.String))
                    'End Remove the old data
                End If

                ' The note records the old string and the number it became, tied to the current
                ' sales info UID. For example, an old value of "5 years" is noted with a new value
                ' of 5.
                m_ClientData.AddNote("Protection for " & cboIPfor.Text & " -  Income protection - " & _
                "Migrated the value for the question :" & vbCrLf & _
                "'If yes How much would you receive and for how long?' (Old value = " & sIPHowLong & ")" & vbCrLf & _
                "to" & vbCrLf & _
                "'If yes How much would you receive?' (New value = " & iYears.ToString & ")", "", "", "", m_ClientData.CurrentSalesInfoUID)
            Else
                ' With no usable number the same applicant choice is made, but the amount and
                ' months go out as Nothing and the stored amount is not changed.
                If cboIPfor.Text.Equals("2nd App") Then
                    RaiseEvent FieldChange(Me, 2, FieldBinding.ReceiveIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPRecIncome_2"), GetType(System.String))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowMuchIncomeIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.SourceOfIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPSource_2"), GetType(System.String))

                    'Remove the old data - we dont need it anymore
                    optIPrecIncome.Reset()
                    m_ClientData.SetSalesRelatedValue("IPRecIncome", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPHowMuch", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPHowLongMonths", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPSource", String.Empty)

                    RaiseEvent FieldChange(Me, 1, FieldBinding.ReceiveIncomeIfUnableToWork, String.Empty, GetType(System.String))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowMuchIncomeIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.SourceOfIncomeIfUnableToWork, String.Empty, GetType(System.String))
                    'End Remove the old data
                ElseIf cboIPfor.Text.Equals("Both") Then
                    RaiseEvent FieldChange(Me, 1, FieldBinding.ReceiveIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPRecIncome"), GetType(System.String))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowMuchIncomeIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.SourceOfIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPSource"), GetType(System.String))

                    RaiseEvent FieldChange(Me, 2, FieldBinding.ReceiveIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPRecIncome_2"), GetType(System.String))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowMuchIncomeIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.SourceOfIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPSource_2"), GetType(System.String))
                Else
                    RaiseEvent FieldChange(Me, 1, FieldBinding.ReceiveIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPRecIncome"), GetType(System.String))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowMuchIncomeIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 1, FieldBinding.SourceOfIncomeIfUnableToWork, m_ClientData.GetSalesRelatedValue("IPSource"), GetType(System.String))

                    'Remove the old data - we dont need it anymore
                    optIPrecIncome2.Reset()
                    m_ClientData.SetSalesRelatedValue("IPRecIncome_2", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPHowMuch_2", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPHowLongMonths_2", String.Empty)
                    m_ClientData.SetSalesRelatedValue("IPSource_2", String.Empty)

                    RaiseEvent FieldChange(Me, 2, FieldBinding.ReceiveIncomeIfUnableToWork, String.Empty, GetType(System.String))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowMuchIncomeIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.HowLongInMonthsIncomeReceivedIfUnableToWork, Nothing, GetType(System.Double))
                    RaiseEvent FieldChange(Me, 2, FieldBinding.SourceOfIncomeIfUnableToWork, String.Empty, GetType(System.String))
                    'End Remove the old data
                End If
                ' The note says the migration failed and shows the parsed number, which is 0 or
                ' less on this path.
                m_ClientData.AddNote("Protection for " & cboIPfor.Text & " - Income protection" & _
                " - CANNOT migrate the value for the question :" & vbCrLf & _
                "'If yes How much would you receive and for how long?' (Old value = " & sIPHowLong & ")" & vbCrLf & _
                "to" & vbCrLf & _
                "'If yes How much would you receive?' (New value = " & iYears.ToString & ")" & vbCrLf & _
                "Old value format is incorrect to attempt migration.", "", "", "", m_ClientData.CurrentSalesInfoUID)
            End If
            ' The legacy value is cleared on both paths, so the migration runs only while
            ' IPHowLong still holds text; SaveData never writes this key.
            m_ClientData.SetSalesRelatedValue("IPHowLong", String.Empty)
        End If
        ' Applicant 1 
        numIPCover.Text = m_ClientData.GetSalesRelatedValue("PHIcover")
        ' Controls are filled after the migration, so they show the migrated or cleared values
        ' rather than the old ones.
        cboFreq1.Text = m_ClientData.GetSalesRelatedValue("PHIcoverFreq")
        ' SetValue can fire optIPrecIncome_ValueChanged, which needs m_ClientData and cboIPfor
        ' already in place; both are set above.
        optIPrecIncome.SetValue(m_ClientData.GetSalesRelatedValue("IPRecIncome"))
        numIPHowMuch.Text = m_ClientData.GetSalesRelatedValue("IPHowMuch")
        numIPHowLong.Text = m_ClientData.GetSalesRelatedValue("IPHowLongMonths")
        txtIPSource.Text = m_ClientData.GetSalesRelatedValue("IPSource")
        ' Setting the basis text can fire cboIPBasis_SelectedIndexChanged, which shows the
        ' increase combo only for Increasing. The increase text is set right after.
        cboIPBasis.Text = m_ClientData.GetSalesRelatedValue("PHIBasis")
        cboIPIncrease.Text = m_ClientData.GetSalesRelatedValue("PHIIncrease")
        ' The guarantee answer drives optIPGura_ValueChanged, which shows the premium-increase
        ' question only after an explicit no.
        optIPGura.SetValue(m_ClientData.GetSalesRelatedValue("PHIGura"))
        optIPPremiumIncrease.SetValue(m_ClientData.GetSalesRelatedValue("PHIPremiumInc"))
        'Contained old data string that is no longer used because the MB calc was better.
        ' Sales related value string should now always be empty but add old data to a note field just in case
        If m_ClientData.GetSalesRelatedValue("IPPercReq") <> "" Then
            ' Any leftover percentage answer is copied into a note and the value emptied, so each
            ' stored value produces at most one note. SaveData never writes this key.
            m_ClientData.AddNote("Income protection: What percentage of income would be required? " & m_ClientData.GetSalesRelatedValue("IPPercReq"), "", "", "", "")
            m_ClientData.SetSalesRelatedValue("IPPercReq", "")
        End If
        numIPYears.Text = m_ClientData.GetSalesRelatedValue("IPyears")
        cboIPDeferred.Text = m_ClientData.GetSalesRelatedValue("PHIDeferred")
        optIPWaiver.SetValue(m_ClientData.GetSalesRelatedValue("PHIWaiver"))
        txtIPHobbies.Text = m_ClientData.GetSalesRelatedValue("PHIHobbies")
        optIPMaterialFacts.SetValue(m_ClientData.GetSalesRelatedValue("PHIMaterialFact"))
        ' Applicant 2
        numIPCover2.Text = m_ClientData.GetSalesRelatedValue("PHIcover_2")
        cboFreq2.Text = m_ClientData.GetSalesRelatedValue("PHIcoverFreq_2")
        optIPrecIncome2.SetValue(m_ClientData.GetSalesRelatedValue("IPRecIncome_2"))
        numIPHowMuch2.Text = m_ClientData.GetSalesRelatedValue("IPHowMuch_2")
        numIPHowLong2.Text = m_ClientData.GetSalesRelatedValue("IPHowLongMonths_2")
        txtIPSource2.Text = m_ClientData.GetSalesRelatedValue("IPSource_2")
        cboIPBasis2.Text = m_ClientData.GetSalesRelatedValue("PHIBasis_2")
        cboIPIncrease2.Text = m_ClientData.GetSalesRelatedValue("PHIIncrease_2")
        optIPGura2.SetValue(m_ClientData.GetSalesRelatedValue("PHIGura_2"))
        ' Applicant 2 uses the key PHIPremiumIncrease_2 while applicant 1 uses PHIPremiumInc.
        ' SaveData writes the same keys, so the two methods must change together.
        optIPPremiumIncrease2.SetValue(m_ClientData.GetSalesRelatedValue("PHIPremiumIncrease_2"))
        numIPYears2.Text = m_ClientData.GetSalesRelatedValue("IPyears_2")
        cboIPDeferred2.Text = m_ClientData.GetSalesRelatedValue("PHIDeferred_2")
        optIPWaiver2.SetValue(m_ClientData.GetSalesRelatedValue("PHIWaiver_2"))
        txtIPHobbies2.Text = m_ClientData.GetSalesRelatedValue("PHIHobbies_2")
        optIPMaterialFacts2.SetValue(m_ClientData.GetSalesRelatedValue("PHIMaterialFact_2"))

        ' Apps
        optIPExistProt.SetValue(m_ClientData.GetSalesRelatedValue("IPExistProt"))

        'Ensure visibility of the PHI search button
        IPQuote1Button.Enabled = FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.Protection, m_ClientData)
        ' The quote buttons are enabled only when the integration controller reports the
        ' protection integration visible for this client. The Load handler sets their Visible from
        ' the same check.
        IPQuote2Button.Enabled = FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.Protection, m_ClientData)

    End Sub

    ''' <summary>
    ''' Writes every control's current text or option string back under the keys LoadData reads, for
    ''' both applicants and whichever group boxes are shown. It does nothing before LoadData has
    ''' run.
    ''' </summary>
    Public Sub SaveData()
        If Not m_Loaded Then Return

        ' Apps
        If Me.chkIncomeProtReq.Checked Then
            ' IPselected is stored as Yes or empty, and LoadData ticks the box only on the exact
            ' string Yes.
            m_ClientData.SetSalesRelatedValue("IPselected", "Yes")
        Else : m_ClientData.SetSalesRelatedValue("IPselected", "")
        End If
        m_ClientData.SetSalesRelatedValue("IPcoverFor", cboIPfor.Text)
        m_ClientData.SetSalesRelatedValue("PHIcover", numIPCover.Text)
        m_ClientData.SetSalesRelatedValue("PHIcoverFreq", cboFreq1.Text)
        ' Option controls are saved through GetValueString, the same string form that LoadData and
        ' BindField pass to SetValue.
        m_ClientData.SetSalesRelatedValue("IPRecIncome", Me.optIPrecIncome.GetValueString)
        m_ClientData.SetSalesRelatedValue("IPHowMuch", numIPHowMuch.Text)
        m_ClientData.SetSalesRelatedValue("IPHowLongMonths", numIPHowLong.Text)
        m_ClientData.SetSalesRelatedValue("IPSource", txtIPSource.Text)
        m_ClientData.SetSalesRelatedValue("PHIBasis", cboIPBasis.Text)
        m_ClientData.SetSalesRelatedValue("PHIIncrease", cboIPIncrease.Text)
        m_ClientData.SetSalesRelatedValue("PHIGura", optIPGura.GetValueString)
        m_ClientData.SetSalesRelatedValue("PHIPremiumInc", optIPPremiumIncrease.GetValueString)
        m_ClientData.SetSalesRelatedValue("IPyears", numIPYears.Text)
        m_ClientData.SetSalesRelatedValue("PHIDeferred", cboIPDeferred.Text)
        m_ClientData.SetSalesRelatedValue("PHIWaiver", optIPWaiver.GetValueString)
        m_ClientData.SetSalesRelatedValue("PHIHobbies", txtIPHobbies.Text)
        m_ClientData.SetSalesRelatedValue("PHIMaterialFact", Me.optIPMaterialFacts.GetValueString)
        ' Applicant 2
        m_ClientData.SetSalesRelatedValue("PHIcover_2", numIPCover2.Text)
        m_ClientData.SetSalesRelatedValue("PHIcoverFreq_2", cboFreq2.Text)
        m_ClientData.SetSalesRelatedValue("IPRecIncome_2", Me.optIPrecIncome2.GetValueString)
        m_ClientData.SetSalesRelatedValue("IPHowMuch_2", numIPHowMuch2.Text)
        m_ClientData.SetSalesRelatedValue("IPHowLongMonths_2", numIPHowLong2.Text)
        m_ClientData.SetSalesRelatedValue("IPSource_2", txtIPSource2.Text)
        m_ClientData.SetSalesRelatedValue("PHIBasis_2", cboIPBasis2.Text)
        m_ClientData.SetSalesRelatedValue("PHIIncrease_2", cboIPIncrease2.Text)
        m_ClientData.SetSalesRelatedValue("PHIGura_2", optIPGura2.GetValueString)
        m_ClientData.SetSalesRelatedValue("PHIPremiumIncrease_2", optIPPremiumIncrease2.GetValueString)
        m_ClientData.SetSalesRelatedValue("IPyears_2", numIPYears2.Text)
        m_ClientData.SetSalesRelatedValue("PHIDeferred_2", cboIPDeferred2.Text)
        m_ClientData.SetSalesRelatedValue("PHIWaiver_2", optIPWaiver2.GetValueString)
        m_ClientData.SetSalesRelatedValue("PHIHobbies_2", txtIPHobbies2.Text)
        m_ClientData.SetSalesRelatedValue("PHIMaterialFact_2", Me.optIPMaterialFacts2.GetValueString)

        ' Apps
        m_ClientData.SetSalesRelatedValue("IPExistProt", optIPExistProt.GetValueString)

    End Sub

#End Region

    ''' <summary>
    ''' Raised with the checkbox state whenever chkIncomeProtReq changes, including when LoadData
    ''' ticks it.
    ''' </summary>
    Public Event IncomeProtectionRequired(ByVal bRequired As Boolean)

    Private Sub btnNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotes.Click
        ' Opens the notes screen for this client, filed under the current sales info UID.
        crm.FormValidate.ShowNotes(m_ClientData, "Income Protection Note", "Income Protection (PHI) Additional Notes", m_ClientData.CurrentSalesInfoUID)
    End Sub

    ''' <summary>
    ''' Returns basic income from the first client row: applicant 1's for 1st App, applicant 2's for
    ''' 2nd App, or their sum for Joint. A null income gives 0, and for Joint a null in either one
    ''' gives 0 rather than the other's income. For example, 30000 and 20000 give 50000 for Joint.
    ''' Any other text, such as Both, matches no case and returns the Decimal default of 0.
    ''' </summary>
    Private Function GetSalary(ByVal app As String) As Decimal
        Dim row As crmDBA.ClientDataSet.ClientRow = m_ClientData.DB.Client.Rows(0)

        If row Is Nothing Then
            Return 0
        End If

        Select Case app
            Case "1st App"
                If (row.IsBasic_Income_1Null) Then
                    Return 0
                Else
                    Return CType(row.Basic_Income_1, Decimal)
                End If
            Case "2nd App"
                If (row.IsBasic_Income_2Null) Then
                    Return 0
                Else
                    Return CType(row.Basic_Income_2, Decimal)
                End If
            Case "Joint"
                If (row.IsBasic_Income_1Null Or row.IsBasic_Income_2Null) Then
                    Return 0
                Else
                    Return CType(row.Basic_Income_1 + row.Basic_Income_2, Decimal)
                End If
        End Select

    End Function

    ''' <summary>
    ''' Takes a whole-number percentage of the income in Decimal arithmetic. For example, 40000 at 5
    ''' gives 200000 / 100 = 2000.
    ''' </summary>
    Private Function CalcPremiumPerYear(ByVal Income As Decimal, ByVal Percentage As Integer) As Decimal
        Return (Income * Percentage) / 100
    End Function

#Region " Screen Control "

    ''' <summary>
    ''' Setting this stores the flag read by every visibility routine and applies read-only to this
    ''' control through ScreenUtils.SetReadOnly, with btnNotes given in the control array argument.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return Me.mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            Me.mReadOnly = Value
            crm.ScreenUtils.SetReadOnly(Me.mReadOnly, Me, New System.Windows.Forms.Control() {Me.btnNotes})
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Sets both quote button captions from the user's ButtonLabelProtection setting, falling back
    ''' to Protection, and their visibility from the integration controller. Nothing changes when
    ''' there is no current user.
    ''' </summary>
    Private Sub IncomeProtectionControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not crm.GlobalApp.User Is Nothing Then
            IPQuote1Button.Text = crm.GlobalApp.User.GetValue("ButtonLabelProtection", "Protection")
            IPQuote1Button.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.Protection, m_ClientData)
            IPQuote2Button.Text = crm.GlobalApp.User.GetValue("ButtonLabelProtection", "Protection")
            IPQuote2Button.Visible = FactFindStandardIntegrationController.IsIntegrationControlVisible(GalnoRix.Intergration.eIntegrationType.Protection, m_ClientData)
        End If
    End Sub

    ''' <summary>
    ''' Lays out the applicant group boxes for the cover-for choice. 1st App, 2nd App and Joint each
    ''' show one box in the left slot at (308, 17). Both shows the two boxes side by side, with
    ''' applicant 2 at (514, 17). Joint reuses the applicant 1 box retitled Joint Applicants, so
    ''' joint answers live in the applicant 1 fields. Text outside these four cases leaves the boxes
    ''' as they were.
    ''' </summary>
    Private Sub cboIPfor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboIPfor.SelectedIndexChanged
        Dim bReadOnly As Boolean = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        Select Case cboIPfor.Text
            Case "1st App"
                Me.App2IPGroupBox.Visible = False
                Me.App2IPGroupBox.Enabled = False
                Me.EnableDisableControls(App2IPGroupBox, False)
                Me.App1IPGroupBox.Location = New System.Drawing.Point(308, 17)
                Me.App1IPGroupBox.Visible = True
                Me.App1IPGroupBox.Enabled = Not bReadOnly
                Me.App1IPGroupBox.Text = "Applicant 1"
                Me.EnableDisableControls(App1IPGroupBox, True)
            Case "2nd App"
                Me.App1IPGroupBox.Visible = False
                Me.App1IPGroupBox.Enabled = False
                Me.EnableDisableControls(App1IPGroupBox, False)
                Me.App2IPGroupBox.Location = New System.Drawing.Point(308, 17)
                Me.App2IPGroupBox.Visible = True
                Me.App2IPGroupBox.Enabled = Not bReadOnly
                Me.App2IPGroupBox.Text = "Applicant 2"
                Me.EnableDisableControls(App2IPGroupBox, True)
            Case "Joint"
                Me.App2IPGroupBox.Visible = False
                Me.App2IPGroupBox.Enabled = False
                Me.EnableDisableControls(App2IPGroupBox, False)
                Me.App1IPGroupBox.Location = New System.Drawing.Point(308, 17)
                Me.App1IPGroupBox.Visible = True
                Me.App1IPGroupBox.Enabled = Not bReadOnly
                Me.App1IPGroupBox.Text = "Joint Applicants"
                Me.EnableDisableControls(App1IPGroupBox, True)
            Case "Both"
                Me.App1IPGroupBox.Location = New System.Drawing.Point(308, 17)
                Me.App1IPGroupBox.Visible = True
                Me.App1IPGroupBox.Enabled = Not bReadOnly
                Me.App1IPGroupBox.Text = "Applicant 1"
                Me.EnableDisableControls(App1IPGroupBox, True)
                Me.App2IPGroupBox.Location = New System.Drawing.Point(514, 17)
                Me.App2IPGroupBox.Visible = True
                Me.App2IPGroupBox.Enabled = Not bReadOnly
                Me.App2IPGroupBox.Text = "Applicant 2"
                Me.EnableDisableControls(App2IPGroupBox, True)
        End Select
        ' Reruns the receive-income visibility for the new choice; the Nothing sender keeps it
        ' from raising FieldChange.
        optIPrecIncome_ValueChanged(Nothing, False)
    End Sub

#Region "LevelIncrease DropDowns"

    ''' <summary>
    ''' The shared increase label shows when either applicant's basis is Increasing, while each
    ''' increase combo follows only its own basis. Read-only keeps them disabled even when visible.
    ''' </summary>
    Private Sub cboIPBasis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboIPBasis.SelectedIndexChanged, cboIPBasis2.SelectedIndexChanged
        Dim bReadOnly As Boolean = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        Me.lblIncrease.Visible = (cboIPBasis.Text = "Increasing") OrElse (cboIPBasis2.Text = "Increasing")
        Me.lblIncrease.Enabled = (cboIPBasis.Text = "Increasing") OrElse (cboIPBasis2.Text = "Increasing")
        If Me.lblIncrease.Enabled Then
            Me.lblIncrease.Enabled = Not bReadOnly
        End If
        Me.cboIPIncrease.Visible = cboIPBasis.Text = "Increasing"
        Me.cboIPIncrease.Enabled = (cboIPBasis.Text = "Increasing") And (Not bReadOnly)
        Me.cboIPIncrease2.Visible = cboIPBasis2.Text = "Increasing"
        Me.cboIPIncrease2.Enabled = (cboIPBasis2.Text = "Increasing") And (Not bReadOnly)
    End Sub
#End Region

    ''' <summary>
    ''' The premium-increase question appears only for an applicant whose guarantee answer is an
    ''' explicit no, meaning GetValue is False and the state is not DBNull. An unanswered guarantee
    ''' leaves it hidden. The shared label shows if either applicant qualifies.
    ''' </summary>
    Private Sub optIPGura_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles optIPGura.ValueChanged, optIPGura2.ValueChanged
        Dim bReadOnly As Boolean = mReadOnly Or m_ClientData.ClientReadOnly Or m_ClientData.IsCurrentSaleReadOnly()
        Me.lblPremiumIncrease.Visible = (Me.optIPGura.GetValue = False And Not Me.optIPGura.GetState Is DBNull.Value) _
                                        OrElse (Me.optIPGura2.GetValue = False And Not Me.optIPGura2.GetState Is DBNull.Value)
        Me.lblPremiumIncrease.Enabled = (Me.optIPGura.GetValue = False And Not Me.optIPGura.GetState Is DBNull.Value) _
                                        OrElse (Me.optIPGura2.GetValue = False And Not Me.optIPGura2.GetState Is DBNull.Value)
        If Me.lblPremiumIncrease.Enabled Then
            Me.lblPremiumIncrease.Enabled = Not bReadOnly
        End If
        Me.optIPPremiumIncrease.Visible = (Me.optIPGura.GetValue = False And Not Me.optIPGura.GetState Is DBNull.Value)
        Me.optIPPremiumIncrease.Enabled = (Not bReadOnly) And (Me.optIPGura.GetValue = False And Not Me.optIPGura.GetState Is DBNull.Value)
        Me.optIPPremiumIncrease2.Visible = (Me.optIPGura2.GetValue = False And Not Me.optIPGura2.GetState Is DBNull.Value)
        Me.optIPPremiumIncrease2.Enabled = (Not bReadOnly) And (Me.optIPGura2.GetValue = False And Not Me.optIPGura2.GetState Is DBNull.Value)
    End Sub

End Class
End Namespace
