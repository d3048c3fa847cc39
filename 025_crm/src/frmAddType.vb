' Collects a new business type in a dialog. Changing either combo box enables or swaps input
' controls. OK builds a BusinessType from the check boxes and text boxes, turns the chosen fee
' type and refund option into sentences, and closes the dialog with OK. Callers read AddedType
' once the dialog returns. Load selects the first item of each combo, which runs the change
' handlers so the controls start in a matching state.
Imports System.Windows.Forms

Partial Public Class frmAddType
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the OK handler here assigns this; otherwise it keeps whatever value it already had.
    ''' </summary>
    Public AddedType As BusinessType

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        ' The whole-market, limited-number and single-provider type boxes can be edited only for
        ' Insurance, but OK copies their text whatever the category.
        If cboType.Text = "Insurance" Then
            Me.txtWTypes.Enabled = True
            Me.txtLTypes.Enabled = True
            Me.txtSTypes.Enabled = True
        Else
            Me.txtWTypes.Enabled = False
            Me.txtLTypes.Enabled = False
            Me.txtSTypes.Enabled = False
        End If

    End Sub


    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Me.AddedType = New BusinessType
        With Me.AddedType
            .AdviceGiven = chkAdvice.Checked
            .Compensation = txtComp.Text
            .Fee = BuildFeeText()
            .LimitedNumber = chkLimited.Checked
            .LimitedNumberTypes = txtLTypes.Text
            .RefundFee = BuildRefundText()
            .SingleProvider = chkSingle.Checked
            .SingleProviderName = txtSName.Text
            .SingleProviderTypes = txtSTypes.Text
            .WholeMarket = chkWhole.Checked
            .WholeMarketTypes = txtWTypes.Text

            ' If the combo text matches none of these four names, Category keeps the value a new
            ' BusinessType starts with.
            Select Case Me.cboType.Text

                Case "Insurance"
                    .Category = BusinessCategory.Insurance
                Case "Lifetime"
                    .Category = BusinessCategory.Lifetime
                Case "Mortgage"
                    .Category = BusinessCategory.Mortgage
                Case "Investment"
                    .Category = BusinessCategory.Investment
            End Select
        End With
        ' Setting DialogResult closes a form shown with ShowDialog and returns OK to its caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cboFeeType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFeeType.SelectedIndexChanged
        ' txtFee holds free text that BuildFeeText appends for Percentage and Hourly and uses as
        ' the whole fee for other items. Fixed disables it because the fixed sentence never reads
        ' it. None hides every panel and disables it.
        Select Case Me.cboFeeType.SelectedItem
            Case "Fixed"
                Me.pnlFixed.BringToFront()
                Me.pnlFixed.Show()
                Me.txtFee.Enabled = False
            Case "Percentage"
                Me.pnlPct.BringToFront()
                Me.pnlPct.Show()
                Me.txtFee.Enabled = True
            Case "Hourly"
                Me.pnlHourly.BringToFront()
                Me.pnlHourly.Show()
                Me.txtFee.Enabled = True
            Case "None"
                Me.pnlFixed.Hide()
                Me.pnlPct.Hide()
                Me.pnlHourly.Hide()
                Me.txtFee.Enabled = False
            Case Else
                Me.pnlFixed.Hide()
                Me.pnlPct.Hide()
                Me.pnlHourly.Hide()
                Me.txtFee.Enabled = True
        End Select
    End Sub

    Private Function BuildFeeText() As String

        ' Items are matched as strings. For example, Hourly with txtLhour "50" and txtFee
        ' "Capped." gives "A fee of £50 per hour. Capped.". None returns Nothing, and an unmatched
        ' item returns an empty string.
        Select Case Me.cboFeeType.SelectedItem
            Case "Fixed"
                Return "A fee of £" & Me.txtLoutset.Text & " payable at the outset and £" & Me.txtLapp.Text & " payable when you apply for a mortgage."
            Case "Percentage"
                Return "A fee of " & Me.txtLpct.Text & "% of the loan. " & Me.txtFee.Text
            Case "Hourly"
                Return "A fee of £" & Me.txtLhour.Text & " per hour. " & Me.txtFee.Text
            Case "Fee & Commission"
                Return "A combination of fee and commission. " & Me.txtFee.Text
            Case "Other"
                Return Me.txtFee.Text
            Case "None"
                Return Nothing
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' The options are tested in the order none, full, fixed, and the first checked one wins;
    ''' txtRefund is appended as a trailing note. If none is checked, the result is empty.
    ''' </summary>
    Private Function BuildRefundText() As String
        'Build & return the refund string

        If Me.optFnone.Checked Then
            Return "No refund. " & Me.txtRefund.Text
        End If
        If Me.optFfull.Checked Then
            Return "A full refund. " & Me.txtRefund.Text
        End If
        If Me.optFfixed.Checked Then
            Return "A refund of £" & Me.txtRamt.Text & ". " & Me.txtRefund.Text
        End If
        Return ""
    End Function

    Private Sub frmAddType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Select default fee type and business type
        Me.cboFeeType.SelectedItem = Me.cboFeeType.Items(0)
        ' Changing SelectedItem raises SelectedIndexChanged, so the handlers above set up panels
        ' and enabled states before the user acts.
        Me.cboType.SelectedItem = Me.cboType.Items(0)
    End Sub

    Private Sub optFfixed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFfixed.CheckedChanged
        ' The refund amount can be entered only while the fixed-refund option is selected.
        Me.txtRamt.Enabled = Me.optFfixed.Checked
    End Sub
End Class
