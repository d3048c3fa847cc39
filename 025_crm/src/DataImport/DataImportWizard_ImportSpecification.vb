' Lets the user either start a new import or reuse a saved import specification, listing the saved
' ones from the specification folder when the page loads. The page only passes the shared wizard
' data object through, except that choosing a new import clears it. Selecting a saved name
' switches to the reuse option, and each change raises OnActivity so the host can re-read IsValid.
Imports System.IO

Namespace DataImport
Public Class DataImportWizard_ImportSpecification
    Implements IWizardPageControl

    Private mWizardData As DataImportWizardData

    Public Event OnActivity(ByVal WizardPage As crm.IWizardPageControl) Implements IWizardPageControl.OnActivity

    Public Property Data() As Object Implements IWizardPageControl.Data
        Get
            Return mWizardData
        End Get
        Set(ByVal value As Object)
            mWizardData = value
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IWizardPageControl.IsValid
        Get
            ' Choosing the reuse option with nothing selected leaves the page invalid.
            If CreateNewImport.Checked OrElse FileNames.SelectedItems.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property Title() As String Implements IWizardPageControl.Title
        Get
            Return "Import Specification"
        End Get
    End Property

    Private Sub CreateNewImport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateNewImport.CheckedChanged

        If CreateNewImport.Checked Then
            ' Clearing discards settings carried from earlier pages or a loaded specification; the
            ' null check covers the event firing before the host has set Data.
            If Not mWizardData Is Nothing Then mWizardData.Clear()
            ' Removing the selection keeps the list consistent with the new-import choice.
            FileNames.ClearSelected()
        End If

        RaiseEvent OnActivity(Me)
    End Sub

    Private Sub UseExistingImport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UseExistingImport.CheckedChanged
        RaiseEvent OnActivity(Me)
    End Sub

    Private Sub FileNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileNames.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so clearing the list does not switch to
        ' the reuse option.
        If FileNames.SelectedIndex > -1 Then
            UseExistingImport.Checked = True
        End If
        RaiseEvent OnActivity(Me)
    End Sub

    Private Sub DataImportWizard_ImportSpecification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' BeginUpdate and EndUpdate keep the list from redrawing after each added name.
        FileNames.BeginUpdate()
        For Each sFile As String In Directory.GetFiles(GlobalFunctions.DataImportSpecificationFilePath)
            ' The search is in the file's name (Mono returns the folder with a separator of its own
            ' added). For example, "Orders.xml" gives 6, so the list shows "Orders".
            Dim sName As String = Path.GetFileName(sFile)
            ' The search is case-sensitive and finds the last ".xml" anywhere in the name:
            ' "a.xml.bak" gives 1 and lists "a", while "Orders.XML" gives -1 and is skipped.
            Dim iExtension As Integer = sName.LastIndexOf(".xml")
            If iExtension > -1 Then
                FileNames.Items.Add(sName.Substring(0, iExtension))
            End If
        Next
        FileNames.EndUpdate()
    End Sub
End Class
End Namespace
