' Final wizard page, where the user can save the import specification. It shares the wizard data
' object with the other pages, and the save dialog writes that object to an XML file through its
' Save method. The instruction label is rewritten by the SaveOnly and NumberOfRecordsImported
' setters. SaveOnly should be set before the record count, because the count setter leaves the
' label alone once SaveOnly is True.
Namespace DataImport
Public Class DataImportWizard_SaveImportSpecification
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
            Return "Save Import Specification"
        End Get
    End Property

    Private Sub SaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Set the initial file name and extension                                                 
        'prompt the user and return the return value from the dialog box
        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "XML (*.xml)|*.xml"
        ' Pre-fills the name box with the wildcard pattern, so the user has to type a real file
        ' name.
        SaveFileDialog1.FileName = "*.xml"
        If (SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
            ' Only OK writes the file; a cancelled dialog saves nothing.
            mWizardData.Save(SaveFileDialog1.FileName)
        End If
    End Sub

    Private _saveOnly As Boolean
    Property SaveOnly() As Boolean
        Get
            Return _saveOnly
        End Get
        Set(ByVal value As Boolean)
            ' Only True changes the label, so setting False keeps whatever text is already shown.
            If value = True Then
                Label1.Text = "The import specification is now ready to save, simply enter a description and click Finish."
            End If
            _saveOnly = value
        End Set
    End Property

    Private _numberOfRecordsImported As Integer
    Property NumberOfRecordsImported() As Integer
        Get
            Return _numberOfRecordsImported
        End Get
        Set(ByVal value As Integer)
            ' The count is stored in every mode, even when the label is not updated.
            _numberOfRecordsImported = value
            If _saveOnly = False Then
                ' For example, a value of 25 shows "25 records have been successfully imported…",
                ' while 0 or a negative value shows the no-data message instead.
                If value > 0 Then
                    Label1.Text = _numberOfRecordsImported.ToString + " records have been successfully imported into The Key, if you wish to save this import specification for later use simply enter a description and click Finish."
                Else
                    Label1.Text = "Based on the fields you have selected no data was available for import although if you wish to save this import specification for later use simply enter a description and click Finish."
                End If
            End If
        End Set
    End Property

End Class
End Namespace
