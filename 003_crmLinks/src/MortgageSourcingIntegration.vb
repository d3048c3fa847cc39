''' <summary>
''' Starts mortgage sourcing for the client the fact find shows, with the sourcing application the
''' broker has installed: the scenario sourcing (MTE in the MBL toolbox) first, else Trigold.
''' </summary>
Public NotInheritable Class MortgageSourcingIntegration

    ''' <summary>
    ''' Returns the route that ran, or None when no sourcing application is installed or it failed
    ''' to start (the reason is shown). isQuoteOnly is True when the run brought quotes back; when
    ''' it brought none, the reason is shown too.
    ''' </summary>
    Public Shared Function Execute(ByRef ClientData As crmDBA.Client, ByVal LinkInfo As Links, ByRef isQuoteOnly As Boolean, ByVal applicantOption As SourcingApplicantOption) As SourcingIntegration
        Dim Sourcing As iMortgageSourcingIntegrationInterface
        If MBLapplication.Integration.IsInstalled(LinkInfo.MBL_datapath) Then
            Sourcing = New MBLapplication.Integration
            Execute = SourcingIntegration.Scenario
        ElseIf TrigoldApplication.Integration.IsInstalled() Then
            Sourcing = New TrigoldApplication.Integration
            Execute = SourcingIntegration.Trigold
        Else
            crmDBA.DataAccess.MsgBox("No mortgage sourcing application is installed", MsgBoxStyle.Information, "The Key")
            Return SourcingIntegration.None
        End If

        Dim MortgageDetails As New MortgageSourcingInfo(ClientData)
        MortgageDetails.Applicant = applicantOption
        If Not Sourcing.Start(ClientData, MortgageDetails, LinkInfo) Then
            crmDBA.DataAccess.MsgBox("Mortgage sourcing did not start" & vbCrLf & Sourcing.LastError, MsgBoxStyle.Information, "The Key")
            Return SourcingIntegration.None
        End If
        ' Each quote becomes a mortgage case of the client's sale, with its documents (the KFI ...).
        For Each Quote As MortgageQuote In Sourcing.QuoteInformation
            Dim productId As String = ClientData.CreateProduct("Mortgage", False, True, "Enquiry")
            Dim dbcp As crmDBA.ClientDataSet.ClientProductsRow = ClientData.DB.ClientProducts.FindByClientRefID(ClientData.ClientRef, productId)
            dbcp.Description = Quote.Description
            dbcp.Payment = Quote.InitialCost
            dbcp.Provider = Quote.Lender
            Dim dbr As crmDBA.ClientDataSet.MortgageDetailsRow = ClientData.DB.MortgageDetails.FindByClientRefID(ClientData.ClientRef, ClientData.CreateMort(productId))
            dbr.Loan_Amount = Quote.Loan_Amount
            dbr.Term = Quote.Term
            dbr.ERP_Details = Quote.ERC
            dbr.RateType = Quote.RateType
            dbr.CurrentRate = Quote.Rate
            dbr.Portable = Quote.Portable
            For Each Doc As Document In Quote.Documents
                ClientData.ImportDoc(Doc.LocalFileLocation, Doc.Description, productId)
            Next
        Next
        isQuoteOnly = Sourcing.QuoteInformation.Count > 0
        If Not isQuoteOnly Then crmDBA.DataAccess.MsgBox("Mortgage sourcing brought back no quotes" & vbCrLf & Sourcing.LastError, MsgBoxStyle.Information, "The Key")
    End Function

End Class
