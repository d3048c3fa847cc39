' Moves seven per-1000 mortgage amounts, one for each term from 5 to 35 years in 5-year steps,
' between text boxes and per-user settings. LoadData fills the boxes and SaveData writes them back
' under the same key strings, so those keys must stay identical in both methods.
Partial Public Class MortgageCosts

    ''' <summary>
    ''' A term with no stored value shows the default "00.00".
    ''' </summary>
    Public Sub LoadData()
        txtAmount5.Text = GlobalApp.User.GetValue("Mortgage5YrPer1000", "00.00")
        txtAmount10.Text = GlobalApp.User.GetValue("Mortgage10YrPer1000", "00.00")
        txtAmount15.Text = GlobalApp.User.GetValue("Mortgage15YrPer1000", "00.00")
        txtAmount20.Text = GlobalApp.User.GetValue("Mortgage20YrPer1000", "00.00")
        txtAmount25.Text = GlobalApp.User.GetValue("Mortgage25YrPer1000", "00.00")
        txtAmount30.Text = GlobalApp.User.GetValue("Mortgage30YrPer1000", "00.00")
        txtAmount35.Text = GlobalApp.User.GetValue("Mortgage35YrPer1000", "00.00")
    End Sub

    ''' <summary>
    ''' Each box's text is stored as typed, with no check that it is a number.
    ''' </summary>
    Public Sub SaveData()
        GlobalApp.User.SetValue("Mortgage5YrPer1000", txtAmount5.Text)
        GlobalApp.User.SetValue("Mortgage10YrPer1000", txtAmount10.Text)
        GlobalApp.User.SetValue("Mortgage15YrPer1000", txtAmount15.Text)
        GlobalApp.User.SetValue("Mortgage20YrPer1000", txtAmount20.Text)
        GlobalApp.User.SetValue("Mortgage25YrPer1000", txtAmount25.Text)
        GlobalApp.User.SetValue("Mortgage30YrPer1000", txtAmount30.Text)
        GlobalApp.User.SetValue("Mortgage35YrPer1000", txtAmount35.Text)
    End Sub
End Class
