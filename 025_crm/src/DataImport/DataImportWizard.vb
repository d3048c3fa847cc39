' Runs a multi-page data import wizard in which a WizardController moves between tab pages, drives
' the button strip and raises OnPageChanging before each move and OnFinish at the end. The
' page-changing handler checks each step before allowing it: it loads a saved specification, tests
' an Access connection, checks query mappings and enforces the user licence limit. It also
' redirects navigation around the query page and runs the import itself. Every page works on one
' shared DataImportWizardData, which is saved as an XML specification on finish.
Imports crmDBA

Namespace DataImport
Public Class DataImportWizard

    ''' <summary>
    ''' Declared WithEvents so the OnFinish and OnPageChanging handlers attach; it stays Nothing
    ''' until the form's Load event creates it.
    ''' </summary>
    Private WithEvents mController As WizardController

    ''' <summary>
    ''' Shared state for every page: it is handed to the controller in Start, filled from a
    ''' specification file by Load and written out by Save.
    ''' </summary>
    Private mWizardData As New DataImportWizardData

    Private Sub DataImportWizardButtonStrip1_OnCancelClick() Handles DataImportWizardButtonStrip1.OnCancelClick
        ' Setting DialogResult closes the form when it is shown modally, so the wizard is
        ' abandoned without saving.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub DataImportWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first header comes from the first control on the first tab page; after that, the
        ' page-changing handler updates it from each target page's Title.
        Me.HeaderLabel.Text = CType(Me.TabPage1.Controls(0), IWizardPageControl).Title
        Me.mController = New WizardController(Me.tabWizardHost, Me.DataImportWizardButtonStrip1)
        Me.mController.Start(Me.mWizardData, Nothing)
    End Sub

    Private Sub mController_OnFinish() Handles mController.OnFinish
        ' An empty description skips saving entirely, and the dialog still closes with OK.
        If Me.DataImportWizard_SaveImportSpecification1.Description.Text.Length > 0 Then
            ' For example, the description "Monthly" gives DataImportSpecificationFilePath
            ' followed by "Monthly.xml", so the description must be usable as a file name.
            Dim filePath As String = GlobalFunctions.DataImportSpecificationFilePath & Me.DataImportWizard_SaveImportSpecification1.Description.Text & ".xml"
            If IO.File.Exists(filePath) Then
                ' Answering No leaves the wizard open on the save page so a different description
                ' can be typed.
                If GlobalFunctions.MsgBox("A specification with this description already exists," & Environment.NewLine & " do you want to replace it?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Try
                Me.mWizardData.Save(filePath)
            Catch ex As Exception
                GlobalFunctions.LogError(ex.ToString, False, False)
                GlobalFunctions.MsgBox("The specification could not be saved" & Environment.NewLine & Environment.NewLine & _
                    ex.Message, MsgBoxStyle.Exclamation, "The Key", False)
                ' A failed save also keeps the wizard open instead of returning OK.
                Exit Sub
            End Try
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub mController_OnPageChanging(ByVal sender As Object, ByVal e As WizardControllerEventArgs) Handles mController.OnPageChanging

        ' The checks below run in order against the same event args, so a later block sees any
        ' TargetPage an earlier block has already redirected, and any block may cancel the move.
        If e.CurrentPage Is Me.DataImportWizard_ImportSpecification1 Then
            'Going to the DataImport page 
            'If the user has chosen to use an exisiting specification then try and load this file
            If Me.DataImportWizard_ImportSpecification1.UseExistingImport.Checked Then
                'Check to see if the file exists
                Dim importSpecificationFilePath As String = GlobalFunctions.DataImportSpecificationFilePath & Me.DataImportWizard_ImportSpecification1.FileNames.Text & ".xml"
                If System.IO.File.Exists(importSpecificationFilePath) Then
                    Try
                        ' If the file cannot be read into the wizard data, the move is cancelled
                        ' and the user stays on the specification page.
                        Me.mWizardData.Load(importSpecificationFilePath)
                    Catch ex As Exception
                        GlobalFunctions.LogError(ex.ToString, False, False)
                        GlobalFunctions.MsgBox("The selected specification could not be loaded, it is possible that " & Environment.NewLine & _
                            "it is of an older format or it has become corrupted, please select a " & Environment.NewLine & _
                            "different specification and try again.", MsgBoxStyle.Exclamation, "The Key", False)
                        e.Cancel = True
                    End Try
                Else
                    GlobalFunctions.MsgBox("The selected specification does not exist, please specify a valid specification", MsgBoxStyle.Exclamation, "The Key", False)
                    e.Cancel = True
                End If
            End If
        End If

        ' When the user moves forward from the data source page, the query page is skipped unless
        ' the chosen source uses a query. Act sets no flag, so an Act source always goes straight
        ' to table configuration.
        If e.CurrentPage Is Me.DataImportWizard_DataSourceConfiguration1 AndAlso Not e.TargetPage Is Me.DataImportWizard_ImportSpecification1 Then

            Dim useQuery As Boolean = False

            Select Case Me.mWizardData.DataSource
                Case DataImportWizardDataSource.Access
                    useQuery = Me.mWizardData.MSAccessSettings.UseQuery
                Case DataImportWizardDataSource.SQL
                    useQuery = Me.mWizardData.SQLSettings.UseQuery
                Case DataImportWizardDataSource.Act
            End Select

            If Not useQuery Then
                e.TargetPage = Me.DataImportWizard_SourceTableConfiguration1
            End If

        End If

        ' This block runs after the redirect above, so the Access connection test covers both
        ' forward routes. Other source types are not tested here.
        If e.CurrentPage Is Me.DataImportWizard_DataSourceConfiguration1 Then
            If e.TargetPage Is Me.DataImportWizard_SourceTableConfiguration1 OrElse _
            e.TargetPage Is Me.DataImportWizard_DataSourceQuery1 Then
                'selected next from the datasource config page
                If Me.mWizardData.DataSource = DataImportWizardDataSource.Access Then
                    Try
                        Me.mWizardData.MSAccessSettings.TestConnection()
                    Catch ex As Exception
                        GlobalFunctions.MsgBox("The connection failed" & Environment.NewLine & Environment.NewLine & _
                            ex.Message, , "The Key", False)
                        e.Cancel = True
                    End Try
                End If
            End If
        End If

        ' Only forward moves from the query page reach this block. Building the table mappings and
        ' the column mappings for the "Query" source name proves the custom query can be mapped
        ' before the table page is shown.
        If e.CurrentPage Is Me.DataImportWizard_DataSourceQuery1 AndAlso e.TargetPage Is Me.DataImportWizard_SourceTableConfiguration1 Then

            'Direction is forwards
            Try
                Me.mWizardData.DataImport.GetTableMappings()
                'check that we can open mappings for our custom query
                Me.mWizardData.DataImport.GetColumnMappingsBySourceTableName("Query")

            Catch ex As Exception
                GlobalFunctions.MsgBox(ex.Message, , "The Key", False)
                e.Cancel = True
            End Try

        End If

        ' This block handles moving back from the table page. With no query in use the query page
        ' was bypassed, so Back is redirected to the data source page; with a query, the original
        ' target is kept.
        If e.CurrentPage Is Me.DataImportWizard_SourceTableConfiguration1 AndAlso Not e.TargetPage Is Me.DataImportWizard_Advisor1 Then

            'Will be moving FROM the table config page
            'Determine if this page has been skipped betwen the previous page and HERE.
            'If so then we should continue to skip back back
            Dim skippedFromPrevious As Boolean = False
            Select Case Me.mWizardData.DataSource
                Case DataImportWizardDataSource.Access
                    If Me.mWizardData.MSAccessSettings.UseQuery Then
                        skippedFromPrevious = True
                    End If
                Case DataImportWizardDataSource.SQL
                    If Me.mWizardData.SQLSettings.UseQuery Then
                        skippedFromPrevious = True
                    End If
                Case DataImportWizardDataSource.Act
            End Select

            If Not skippedFromPrevious Then
                e.TargetPage = Me.DataImportWizard_DataSourceConfiguration1
            End If

        End If

        If e.CurrentPage Is Me.DataImportWizard_SourceTableConfiguration1 AndAlso e.TargetPage Is Me.DataImportWizard_Advisor1 Then

            ' The licence check applies only when some mapping targets the virtual table "Users".
            Dim tableMappings() As crmDBA.DataImportDataSet.TableMappingsRow = Me.mWizardData.DataImport.GetTableMappingsByVirtualTableName("Users")
            If tableMappings.Length > 0 Then
                Dim usersCurrentlyInDB As Integer = GlobalApp.User.GetUsers(False, False, False, True, False).Length
                Dim usersToImport As Integer = Me.mWizardData.DataImport.GetTotalNumberOfRecordsToImport(tableMappings)

                Dim totaUsers As Integer = usersCurrentlyInDB + usersToImport
                ' For example, with 8 existing users, 5 to import and MaxUsers of 10, the total of
                ' 13 exceeds the limit. The message then says 2 can be imported, and the move is
                ' cancelled.
                If totaUsers > GlobalApp.License.MaxUsers Then
                    GlobalFunctions.MsgBox("The number of users on the system after import would exceed the maximum number " & Environment.NewLine & _
                    "of user licenses, the total number of users you can import is " & (GlobalApp.License.MaxUsers - usersCurrentlyInDB).ToString & "." & Environment.NewLine & Environment.NewLine & _
                    "Please ensure your source data does no exceed the amount stated above.", MsgBoxStyle.Exclamation, "The Key", False)
                    e.Cancel = True
                End If
            End If
        End If

        If e.TargetPage Is Me.DataImportWizard_RunImport1 Then
            ' Hides any error left over from an earlier failed run before the run page is shown
            ' again.
            Me.DataImportWizard_RunImport1.DataImportErrorMessage.Visible = False
        End If

        ' Declared outside the import block so the save page can receive it; it stays 0 when no
        ' import runs.
        Dim numberOfRecordsImported As Integer = 0
        ' The import runs only when moving forward from the run page with "save specification
        ' only" unchecked.
        If e.CurrentPage Is Me.DataImportWizard_RunImport1 AndAlso e.TargetPage Is Me.DataImportWizard_SaveImportSpecification1 AndAlso Not Me.DataImportWizard_RunImport1.SaveImportSpecificationOnly.Checked Then
            'Actually perform the import
            Dim errorMessage As String = Nothing
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Try

                ' The advisor is looked up by the full name held in the wizard data, and the
                ' import uses that advisor's UserRef.
                Dim advisor As crmDBA.UserData.UsersRow = GlobalApp.User.GetUserByFullName(Me.mWizardData.AdvisorName)
                ' Only Independent360 with an AR network firm passes the advisor's branch to the
                ' import.
                If GlobalApp.User.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Independent360 AndAlso _
                   GlobalApp.User.UserSettings.GetFirmFSAtype = SystemInfo.UserSettings.eFirmFSAtype.ARnetwork Then
                    numberOfRecordsImported = Me.mWizardData.DataImport.ImportDataFromDataSource(GlobalApp.CurrentUser.UserRef, advisor.UserRef, advisor.Branch)
                Else
                    numberOfRecordsImported = Me.mWizardData.DataImport.ImportDataFromDataSource(GlobalApp.CurrentUser.UserRef, advisor.UserRef)
                End If


            Catch ex As Exception
                errorMessage = ex.Message
                ' -1 is the failure marker. A return value of -1 without an exception leaves
                ' errorMessage as Nothing, which is why the generic text below exists.
                numberOfRecordsImported = -1
                GlobalFunctions.LogError(ex.Message, False, True)
            End Try

            If numberOfRecordsImported = -1 Then
                If Not errorMessage Is Nothing Then
                    Me.DataImportWizard_RunImport1.DataImportErrorMessageText.Text = errorMessage
                Else
                    Me.DataImportWizard_RunImport1.DataImportErrorMessageText.Text = "There has been an internal error, please check error log for details."
                End If
                Me.DataImportWizard_RunImport1.DataImportErrorMessage.Visible = True
                ' On failure the user stays on the run page with the error shown and Next
                ' disabled.
                Me.DataImportWizardButtonStrip1.NextEnabled = False
                e.Cancel = True
            End If

            ' Reached on both success and failure, because the exception is caught above.
            Me.Cursor = System.Windows.Forms.Cursors.Arrow

        End If

        ' The save page learns whether this was a save-only run and how many records were
        ' imported. This is skipped if any earlier check cancelled the move.
        If e.TargetPage Is Me.DataImportWizard_SaveImportSpecification1 AndAlso Not e.Cancel Then

            Me.DataImportWizard_SaveImportSpecification1.SaveOnly = Me.DataImportWizard_RunImport1.SaveImportSpecificationOnly.Checked
            Me.DataImportWizard_SaveImportSpecification1.NumberOfRecordsImported = numberOfRecordsImported

        End If

        If Not e.Cancel Then
            ' Uses the final TargetPage, so the header follows any redirect made above.
            Me.HeaderLabel.Text = e.TargetPage.Title
        End If

    End Sub

End Class
End Namespace
