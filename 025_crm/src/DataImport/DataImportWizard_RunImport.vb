' Wizard page for the step that runs the import. It holds the shared wizard data passed in through
' Data and always reports itself valid. It also lets the user copy the import error text to the
' clipboard.
Namespace DataImport
Public Class DataImportWizard_RunImport
    Implements IWizardPageControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Dim mWizardData As DataImportWizardData

    Public Property Data() As Object Implements IWizardPageControl.Data
        Get
            Return mWizardData
        End Get
        Set(ByVal value As Object)
            ' CType throws InvalidCastException if the wizard passes any other object type, while
            ' Nothing is stored as is.
            mWizardData = CType(value, DataImportWizardData)
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IWizardPageControl.IsValid
        Get
            Return True
        End Get
    End Property

    Public Event OnActivity As IWizardPageControl.OnActivityEventHandler Implements IWizardPageControl.OnActivity

    Public ReadOnly Property Title() As String Implements IWizardPageControl.Title
        Get
            Return "Run Import"
        End Get
    End Property

    Private Sub CopyDataImportErrorMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyDataImportErrorMessageText.Click
        ' An empty box is skipped. SelectAll comes first because Copy only takes the current
        ' selection.
        If DataImportErrorMessageText.Text.Length > 0 Then
            DataImportErrorMessageText.SelectAll()
            DataImportErrorMessageText.Copy()
        End If
    End Sub
End Class
End Namespace
