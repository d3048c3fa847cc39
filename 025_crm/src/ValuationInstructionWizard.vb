Imports crmDBA

''' <summary>
''' The valuation instruction wizard of a mortgage case: the instruction is built from the case
''' (ValuationInstructionBuilder), its pages show the applicants and the property to be confirmed,
''' and Finish stores it and sends it to VEx. A sent instruction marks the case as instructed; a
''' refused one is kept with its error for the VEx screen.
''' </summary>
Public Class ValuationInstructionWizard

    Private WithEvents mController As WizardController
    Private mData As ValuationInstructionWizardData

    Public Sub New(ByVal Data As ValuationInstructionWizardData)
        InitializeComponent()
        mData = Data
        ValuationInstructionBuilder.Build(mData)
    End Sub

    Private Sub ValuationInstructionWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeaderLabel.Text = InstructionApplicant.Title
        mController = New WizardController(tabWizardHost, ButtonStrip)
        mController.Start(mData)
    End Sub

    Private Sub mController_OnPageChanging(ByVal sender As Object, ByVal e As WizardControllerEventArgs) Handles mController.OnPageChanging
        If e.TargetPage IsNot Nothing Then HeaderLabel.Text = e.TargetPage.Title
    End Sub

    Private Sub mController_OnCancel() Handles mController.OnCancel
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub mController_OnFinish() Handles mController.OnFinish
        Dim vex As New VEx.VExData(GlobalApp.DBsettings, GlobalApp.User)
        With mData.ProductRec
            Dim stored As String = DataAccess.SaveClass(mData.KeyInstruction)
            If vex.ValuationInstructionExists(.ClientRef, .ID) Then
                vex.ValuationInstruction_UpdateXml(.ClientRef, .ID, stored)
            Else
                vex.ValuationInstruction_Insert(.ClientRef, .ID, stored, .CaseReference, .Advisor)
            End If
            Try
                Dim reference As String = vex.SubmitVExInstruction(DataAccess.SaveClass(mData.KeyInstruction.Instruction), CInt(mData.KeyInstruction.Version))
                vex.ValuationInstruction_SentOk(.ClientRef, .ID, GlobalApp.CurrentUser.UserRef)
                .VExValuationInstructionCreated = Now
                GlobalFunctions.MsgBox("The valuation instruction has been sent (VEx reference " & reference & ").", MsgBoxStyle.Information, "The Key", False)
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                vex.ValuationInstruction_SentError(.ClientRef, .ID, ex.Message)
                GlobalFunctions.MsgBox("The valuation instruction could not be sent: " & ex.Message, MsgBoxStyle.Information, "The Key", False)
                Me.DialogResult = DialogResult.Cancel
            End Try
        End With
    End Sub

End Class
