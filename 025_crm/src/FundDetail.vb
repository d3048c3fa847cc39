' Form for editing one fund holding: LoadData puts a FundDetailData into the text boxes and
' GetData reads them back, with the price always shown to two decimals.
Option Explicit On
Option Strict On

Public Class FundDetail

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub LoadData(ByVal fd As FundDetailData)
        txtRef.Text = fd.Ref
        txtName.Text = fd.FundName
        numUnits.Text = CStr(fd.Units)
        numPrice.Text = fd.Price.ToString("#.00")
    End Sub

    Public Function GetData() As FundDetailData
        GetData.Ref = txtRef.Text
        GetData.FundName = txtName.Text
        GetData.Price = Val(numPrice.Text)
        ' Val reads the leading number and gives 0 for text that is not numeric. CInt then rounds
        ' to an integer, so "2.5" units becomes 2.
        GetData.Units = CInt(Val(numUnits.Text))
    End Function

    Private Sub FundDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GlobalApp.ClientData.ClientReadOnly Then
            ScreenUtils.SetReadOnly(True, Me, btnOK, btnCancel)
        End If
    End Sub

    Private Sub numPrice_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles numPrice.Validating
        Dim dblValue As Double
        Double.TryParse(numPrice.Text, dblValue)
        ' A price that fails to parse becomes 0 and shows as ".00"; 12.3 shows as "12.30".
        numPrice.Text = dblValue.ToString("#.00")
    End Sub
End Class
