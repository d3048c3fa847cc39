Partial Public Class ProductDetail

    ''' <summary>
    ''' Instructs the case's valuation through VEx with the instruction wizard, from the client, the
    ''' case, its mortgage and the fact find's property; once sent the button is done.
    ''' </summary>
    Private Sub btnValuationInstruction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValuationInstruction.Click
        Dim data As New ValuationInstructionWizardData
        data.ClientRec = GlobalApp.ClientData.DB.Client(0)
        data.ProductRec = m_ProductRec
        data.MortgageRec = m_MortgageRec
        data.ffPropertyRec = GlobalApp.ClientData.PropertyFactFindRow()
        data.UserRec = GlobalApp.CurrentUser
        Using wizard As New ValuationInstructionWizard(data)
            wizard.ShowDialog(Me)
        End Using
        btnValuationInstruction.Enabled = m_ProductRec.IsVExValuationInstructionCreatedNull
    End Sub

End Class
