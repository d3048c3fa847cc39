''' <summary>
''' Shows a preview of one source table, using that table's column mappings, in a grid. The
''' constructor styles the grid and keeps the import object and table name. Load fetches a DataSet
''' from the data source and binds the grid to the table of that name. A failed fetch is logged and
''' reported, and a failed binding is only reported, so in either case the grid stays empty.
''' </summary>
Public Class DataImportWizard_PreviewData

    Private _dataImport As crmDBA.DataImport
    Private _sourceTableName As String

    Public Sub New(ByVal dataImport As crmDBA.DataImport, ByVal sourceTableName As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Label2.Text = sourceTableName
        GridStyles.SetGridStyle(PreviewDataView, True, True)

        _dataImport = dataImport
        _sourceTableName = sourceTableName
    End Sub

    Private Sub DataImportWizard_PreviewData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet = Nothing
        Try
            ds = _dataImport.GetDataFromDataSource(_sourceTableName, _dataImport.GetColumnMappingsBySourceTableName(_sourceTableName, True))
        Catch ex As Exception
            GlobalFunctions.LogError(ex.ToString, False, False)
            GlobalFunctions.MsgBox("There was an error while trying to retrieve the data from the data source.", MsgBoxStyle.Exclamation, "The Key", False)
        End Try

        ' ds remains Nothing after a failed fetch, so binding is skipped.
        If Not ds Is Nothing Then
            Try
                PreviewDataView.DataSource = ds
                ' DataMember selects the table within the set by its name; a binding error is
                ' shown but not logged.
                PreviewDataView.DataMember = _sourceTableName
            Catch ex As Exception
                GlobalFunctions.MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error displaying data", False)
            End Try
        End If
    End Sub
End Class
