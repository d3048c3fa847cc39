Namespace DataImport
''' <summary>
''' Page where the source of the import is chosen (an Access database, ACT!, a CSV, Excel or XML
''' file, or a SQL Server database) and its settings entered: the file, the server and database,
''' the login, and whether a query of one's own is used.
''' </summary>
Public Class DataImportWizard_DataSourceConfiguration
    Implements IWizardPageControl

    Private mWizardData As DataImportWizardData
    ''' <summary>
    ''' mLoading is True while the Data setter pushes the stored source into the combo. During that
    ''' time SelectedIndexChanged neither writes the source back nor raises OnActivity.
    ''' </summary>
    Private mLoading As Boolean = False

    Public Event OnActivity(ByVal sender As IWizardPageControl) Implements IWizardPageControl.OnActivity

    Public Sub New()
        InitializeComponent()
        ' The combo holds every value of the enum, boxed. This lets SelectedItem be set from
        ' DataSource and cast straight back.
        For Each source As DataImportWizardDataSource In [Enum].GetValues(GetType(DataImportWizardDataSource))
            cboSource.Items.Add(source)
        Next
    End Sub

    Public Property Data() As Object Implements IWizardPageControl.Data
        Get
            Return mWizardData
        End Get
        Set(ByVal value As Object)
            mWizardData = value
            ' Setting Nothing leaves the combo and the grid as they were.
            If mWizardData Is Nothing Then Exit Property
            mLoading = True
            ' mLoading must already be True here, because assigning SelectedItem raises
            ' SelectedIndexChanged.
            cboSource.SelectedItem = mWizardData.DataSource
            ShowSettings()
            mLoading = False
        End Set
    End Property

    ''' <summary>
    ''' The settings of the chosen source, edited in the grid; ACT! has none.
    ''' </summary>
    Private Function CurrentSettings() As Object
        ' Any source without a case here returns Nothing. ShowSettings then hides both the grid
        ' and Browse.
        Select Case mWizardData.DataSource
            Case DataImportWizardDataSource.Access
                Return mWizardData.MSAccessSettings
            Case DataImportWizardDataSource.CSV
                Return mWizardData.TextSettings
            Case DataImportWizardDataSource.Excel
                Return mWizardData.ExcelSettings
            Case DataImportWizardDataSource.SQL
                Return mWizardData.SQLSettings
            Case DataImportWizardDataSource.XML
                Return mWizardData.XmlSettings
        End Select
        Return Nothing
    End Function

    Private Sub ShowSettings()
        SettingsGrid.SelectedObject = CurrentSettings()
        ' Browse is shown only for file sources. It is hidden for SQL and whenever there is no
        ' settings object.
        SettingsGrid.Visible = SettingsGrid.SelectedObject IsNot Nothing
        btnBrowse.Visible = mWizardData.DataSource <> DataImportWizardDataSource.SQL AndAlso SettingsGrid.Visible
    End Sub

    ''' <summary>
    ''' A file source needs its file, and SQL Server its server and database.
    ''' </summary>
    Public ReadOnly Property IsValid() As Boolean Implements IWizardPageControl.IsValid
        Get
            ' The page is invalid until wizard data has been given.
            If mWizardData Is Nothing Then Return False
            Select Case mWizardData.DataSource
                Case DataImportWizardDataSource.Access
                    Return Not String.IsNullOrEmpty(mWizardData.MSAccessSettings.FileName)
                Case DataImportWizardDataSource.CSV
                    Return Not String.IsNullOrEmpty(mWizardData.TextSettings.FullFileName)
                Case DataImportWizardDataSource.Excel
                    Return Not String.IsNullOrEmpty(mWizardData.ExcelSettings.FileName)
                Case DataImportWizardDataSource.XML
                    Return Not String.IsNullOrEmpty(mWizardData.XmlSettings.FileName)
                Case DataImportWizardDataSource.SQL
                    ' Both the server and the database must be filled in. The login settings are
                    ' not checked.
                    Return Not String.IsNullOrEmpty(mWizardData.SQLSettings.ServerName) AndAlso Not String.IsNullOrEmpty(mWizardData.SQLSettings.DataBase)
            End Select
            ' A source with no case here has nothing to fill in and is valid at once.
            Return True
        End Get
    End Property

    Public ReadOnly Property Title() As String Implements IWizardPageControl.Title
        Get
            Return "Data Source"
        End Get
    End Property

    Private Sub cboSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSource.SelectedIndexChanged
        ' Changes are ignored while loading, before any data is set, or when the selection is
        ' cleared.
        If mLoading OrElse mWizardData Is Nothing OrElse cboSource.SelectedItem Is Nothing Then Exit Sub
        mWizardData.DataSource = CType(cboSource.SelectedItem, DataImportWizardDataSource)
        ShowSettings()
        ' OnActivity is raised only after the new settings are on screen, so anything reacting
        ' sees the new source.
        RaiseEvent OnActivity(Me)
    End Sub

    ''' <summary>
    ''' The grid edits the settings object itself, since that object is its SelectedObject. This
    ''' page only signals the change.
    ''' </summary>
    Private Sub SettingsGrid_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles SettingsGrid.PropertyValueChanged
        RaiseEvent OnActivity(Me)
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Select Case mWizardData.DataSource
            Case DataImportWizardDataSource.Access
                OpenFileDialog1.Filter = "Access databases (*.mdb;*.accdb)|*.mdb;*.accdb"
            Case DataImportWizardDataSource.CSV
                OpenFileDialog1.Filter = "CSV files (*.csv;*.txt)|*.csv;*.txt"
            Case DataImportWizardDataSource.Excel
                OpenFileDialog1.Filter = "Excel files (*.xls;*.xlsx)|*.xls;*.xlsx"
            Case DataImportWizardDataSource.XML
                OpenFileDialog1.Filter = "XML files (*.xml)|*.xml"
            ' SQL and any source without a file return here before the dialog opens. Browse is
            ' hidden for them anyway.
            Case Else
                Exit Sub
        End Select
        ' The name is cleared so the dialog does not offer the previously picked file.
        OpenFileDialog1.FileName = String.Empty
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Select Case mWizardData.DataSource
                Case DataImportWizardDataSource.Access
                    mWizardData.MSAccessSettings.FileName = OpenFileDialog1.FileName
                Case DataImportWizardDataSource.CSV
                    ' For CSV the path goes into FullFileName, which is the property IsValid
                    ' checks.
                    mWizardData.TextSettings.FullFileName = OpenFileDialog1.FileName
                Case DataImportWizardDataSource.Excel
                    mWizardData.ExcelSettings.FileName = OpenFileDialog1.FileName
                Case DataImportWizardDataSource.XML
                    mWizardData.XmlSettings.FileName = OpenFileDialog1.FileName
            End Select
            ' The grid does not pick up a value set from code by itself, so it is refreshed to
            ' show the new file name.
            SettingsGrid.Refresh()
            RaiseEvent OnActivity(Me)
        End If
    End Sub

End Class
End Namespace
