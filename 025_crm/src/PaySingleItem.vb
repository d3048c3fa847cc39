''' <summary>
''' Dialog for entering one payment: the PaymentDetail setter fills the fields from a
''' PaySingleItemData, the getter builds a fresh one from them, and OK sets DialogResult only when
''' the date checks out, the amount is numeric and a method is chosen.
''' </summary>
Public Class PaySingleItem
  Public Sub New()
    InitializeComponent()
  End Sub

  Public Property PaymentDetail() As PaySingleItemData
    Get
      Dim retv As New PaySingleItemData
      retv.AmountReceived = Val(txtAmountReceived.GetDecimal)
      retv.DateReceived = CDate(DateReceived.Text)
      retv.Reference = txtReference.Text
      retv.Method = cboMethod.Text
      retv.UpdateNetAmount = Me.CheckBoxUpdateAmountDue.Checked
      Return (retv)
    End Get
    Set(ByVal Value As PaySingleItemData)
      ' The "#.00" format drops the leading zero, so 0.5 shows as .50 and zero shows as .00.
      txtAmountReceived.Text = Value.AmountReceived.ToString("#.00")
      DateReceived.Text = Value.DateReceived.ToShortDateString
      txtReference.Text = Value.Reference
      cboMethod.Text = Value.Method
    End Set
  End Property

  Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
    If DateReceived.CheckDate And IsNumeric(txtAmountReceived.Text) And cboMethod.Text <> "" Then
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Else
      GlobalFunctions.MsgBox(("Please complete amount, method and date"), MsgBoxStyle.Information, ("The Key"), False)
    End If
  End Sub
End Class
