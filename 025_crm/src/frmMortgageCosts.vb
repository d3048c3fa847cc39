''' <summary>
''' The set-up dialog of the monthly mortgage cost per £1000 borrowed over each term; OK keeps the
''' figures in the system settings.
''' </summary>
Public Class frmMortgageCosts

    Private Sub frmMortgageCosts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MortgageCosts1.LoadData()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        MortgageCosts1.SaveData()
    End Sub

End Class
