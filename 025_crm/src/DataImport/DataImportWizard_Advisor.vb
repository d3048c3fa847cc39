' A wizard page for choosing an advisor during data import. Setting Data restores the saved
' advisor text into the Advisor combo. Reading Data writes the current combo text back into the
' shared DataImportWizardData. The load handler fills the combo through GlobalApp.User, and each
' selection change raises OnActivity.
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports crm.BPO
Imports crm.Lookup


Namespace DataImport
Public Class DataImportWizard_Advisor
    Inherits System.Windows.Forms.UserControl
    Implements IWizardPageControl

    Private mWizardData As DataImportWizardData
    'Data object being passed back and forth between the wizard and each page

    Public Property Data() As Object Implements IWizardPageControl.Data
        Get
            If Not mWizardData Is Nothing Then
                ' The shared object gets the latest combo text only when Data is read, so reading
                ' earlier gives an older value.
                mWizardData.AdvisorName = Advisor.Text
            End If
            Return mWizardData
        End Get
        Set(ByVal Value As Object)
            mWizardData = CType(Value, DataImportWizardData)
            ' A Nothing AdvisorName leaves the combo text as it is rather than clearing it.
            If Not mWizardData Is Nothing AndAlso Not mWizardData.AdvisorName Is Nothing Then
                Advisor.Text = mWizardData.AdvisorName
            End If
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IWizardPageControl.IsValid
        Get
            ' A SelectedIndex of -1 means no list item is chosen, so the page counts as invalid.
            Return Advisor.SelectedIndex > -1
        End Get
    End Property

    Public Event OnActivity(ByVal sender As IWizardPageControl) Implements IWizardPageControl.OnActivity

    Public ReadOnly Property Title() As String Implements IWizardPageControl.Title
        Get
            Return "Select an Advisor"
        End Get
    End Property

    Private Sub DataImportWizard_Advisor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not GlobalApp.User Is Nothing Then
            GlobalApp.User.FillCombo(Advisor, True, GlobalApp.CurrentUser.UserRef, False, False, True, True, False)
        End If

    End Sub

    Private Sub Advisor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Advisor.SelectedIndexChanged
        ' A selection change raises OnActivity, so the host gets a signal to check IsValid again.
        RaiseEvent OnActivity(Me)
    End Sub
End Class
End Namespace
