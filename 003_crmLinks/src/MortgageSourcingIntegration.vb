''' <summary>
''' Starts mortgage sourcing for the client the fact find shows, with the sourcing application the
''' broker has installed: the scenario sourcing (MTE in the MBL toolbox) first, else Trigold.
''' </summary>
Public NotInheritable Class MortgageSourcingIntegration

    ''' <summary>
    ''' Returns the route that ran, or None when no sourcing application is installed or it failed
    ''' to start (the reason is shown). isQuoteOnly is True when the run brought quotes back.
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
        isQuoteOnly = Sourcing.QuoteInformation.Count > 0
    End Function

End Class
