''' <summary>
''' Keeps one stored template choice for each of nine supplementary documents, each under its own
''' setting key. LoadData fills each combo from the value stored under that key, and SaveData reads
''' each combo's text back through SaveTemplate. The key strings in LoadData and SaveData must match
''' pair by pair for a choice to round-trip.
''' </summary>
Public Class SupplementaryDocuments

    Public Sub LoadData()
        ' With no user there are no settings to read, so the combos are left as they are.
        If IsNothing(User) = True Then
            Exit Sub
        End If

        User.FillTemplateCombo(cboAdverse, User.GetValue("AdverseTemplate", ""))
        User.FillTemplateCombo(cboDPAstatement, User.GetValue("DPAstatementTemplate", ""))
        User.FillTemplateCombo(cboIOMquestions, User.GetValue("IOMQuestionTemplate", ""))
        User.FillTemplateCombo(cboDisconPlans, User.GetValue("DisconPlansTemplate", ""))
        User.FillTemplateCombo(cboCID, User.GetValue("CIDTemplate", ""))
        User.FillTemplateCombo(cboRepayMortgage, User.GetValue("RepayMortgageTemplate", ""))
        User.FillTemplateCombo(RecommendationSummary, User.GetValue("RecommendationSummaryTemplate", ""))
        User.FillTemplateCombo(cboCostOfMoving, User.GetValue("CostOfMovingTemplate", ""))
        User.FillTemplateCombo(cboFactFindSummary, User.GetValue("FactFindSummaryTemplate", ""))

    End Sub

    Public Sub SaveData()
        SaveTemplate("AdverseTemplate", cboAdverse.Text)
        SaveTemplate("DPAstatementTemplate", cboDPAstatement.Text)
        SaveTemplate("IOMQuestionTemplate", cboIOMquestions.Text)
        SaveTemplate("DisconPlansTemplate", cboDisconPlans.Text)
        SaveTemplate("CIDTemplate", cboCID.Text)
        SaveTemplate("RepayMortgageTemplate", cboRepayMortgage.Text)
        SaveTemplate("RecommendationSummaryTemplate", RecommendationSummary.Text)
        SaveTemplate("CostOfMovingTemplate", cboCostOfMoving.Text)
        SaveTemplate("FactFindSummaryTemplate", cboFactFindSummary.Text)

    End Sub

    Private Sub SaveTemplate(ByVal Reference As String, ByVal templateName As String)

        ' Blank text clears the setting; otherwise the shown description is looked up and its
        ' DocRef is stored in place of the description.
        If templateName <> "" Then
            User.SetValue(Reference, User.FindDocByDescription(templateName).DocRef)
        Else
            User.SetValue(Reference, "")
        End If

    End Sub


End Class
