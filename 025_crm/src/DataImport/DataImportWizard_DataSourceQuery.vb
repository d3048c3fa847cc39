' Lets a wizard page edit the query text used to read from an Access or SQL data source, keeping
' the query in the shared wizard data object that the host passes between pages. The host assigns
' that object through Data, which copies the stored query into the textbox, and reads it back
' through Data, which copies the textbox into the settings for the current source. Each text
' change, whether typed or loaded from a .sql file, raises OnActivity so the host can re-check
' IsValid.
Imports System.IO

Namespace DataImport
Public Class DataImportWizard_DataSourceQuery
    Implements IWizardPageControl

    Private mWizardData As DataImportWizardData

    Public Event OnActivity(ByVal WizardPage As crm.IWizardPageControl) Implements IWizardPageControl.OnActivity

    Public Property Data() As Object Implements IWizardPageControl.Data
        Get
            ' Edits reach the settings only when this getter runs; for any source other than
            ' Access or SQL the textbox text is not stored anywhere.
            Select Case mWizardData.DataSource
                Case DataImportWizardDataSource.Access
                    mWizardData.MSAccessSettings.QueryText = SQLQuery.Text
                Case DataImportWizardDataSource.SQL
                    mWizardData.SQLSettings.QueryText = SQLQuery.Text
            End Select

            Return mWizardData
        End Get
        Set(ByVal value As Object)
            ' The object is used without a check, so the host must pass a non-null wizard data
            ' object before the page is shown.
            mWizardData = value

            Select Case mWizardData.DataSource
                Case DataImportWizardDataSource.Access
                    SQLQuery.Text = mWizardData.MSAccessSettings.QueryText
                Case DataImportWizardDataSource.SQL
                    SQLQuery.Text = mWizardData.SQLSettings.QueryText
            End Select
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IWizardPageControl.IsValid
        Get
            ' Any non-empty text counts, even a single space (length 1).
            Return SQLQuery.Text.Length > 0
        End Get
    End Property

    Public ReadOnly Property Title() As String Implements IWizardPageControl.Title
        Get
            Return "Data Source Query"
        End Get
    End Property

    Private Sub SQLStatement_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SQLQuery.TextChanged
        RaiseEvent OnActivity(Me)
    End Sub

    ' Allow the user to load a sql file into the SQLQuery textbox
    Private Sub Browse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Browse.Click
        OpenFileDialog1.DefaultExt = "sql"
        OpenFileDialog1.Filter = "SQL Files (*.sql)|*.sql"
        OpenFileDialog1.FileName = String.Empty
        ' Cancelling keeps the current query; a chosen file replaces the whole text rather than
        ' appending to it.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Using sr As New StreamReader(OpenFileDialog1.FileName)
                SQLQuery.Text = sr.ReadToEnd()
            End Using
        End If
    End Sub

End Class
End Namespace
