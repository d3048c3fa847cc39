Imports System.IO
Imports GalnoRix.TheKey.Client.UI.UserControls.CustomGrid

Public Class CustomGridTests

    ''' <summary>
    ''' The metadata file the program hands the grids (CustomGridConfig.xml), copied beside the
    ''' part's dll.
    ''' </summary>
    Private ReadOnly MetadataFile As String = Path.Combine(Path.GetDirectoryName(GetType(CustomGridTests).Assembly.Location), "CustomGridConfig.xml")

    Private Shared Function ClientResults() As DataSet
        Dim ds As New DataSet("Results")
        Dim t = ds.Tables.Add("Clients")
        t.Columns.Add("ClientRef", GetType(Integer))
        t.Columns.Add("Surname", GetType(String))
        t.Columns.Add("Forename", GetType(String))
        t.PrimaryKey = New DataColumn() {t.Columns("ClientRef")}
        t.Rows.Add(7, "Smith", "Ann")
        Return ds
    End Function

    ''' <summary>
    ''' The grid's job: the default column file written for a result set drives the grid that
    ''' ShowResults builds for it, and the selected row's values are read back by name.
    ''' </summary>
    <Fact>
    Public Sub ShowResultsBuildsTheGridFromTheColumnXml()
        Dim ds = ClientResults()
        Dim folder = Path.Combine(Path.GetTempPath(), "grid" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        Assert.True(CustomGridXmlGenerator.WriteDataSetConfigXmlToFile(ds, CustomGridResultType.ClientSearchResults, folder))
        Dim file = folder & CustomGridResultType.ClientSearchResults.ToString & ".xml"
        Dim xml = IO.File.ReadAllText(file)

        Dim grid As New CustomisableDataGridView()
        Dim panel As New Panel()
        Dim form As New Form()
        form.Controls.Add(panel)
        form.Show()
        grid.ShowResults(panel, ds, CustomGridResultType.ClientSearchResults, "u1", xml, MetadataFile, Nothing)
        Dim view = CType(grid.CustomisedDataView, DataGridView)
        Assert.Equal(1, view.Rows.Count)
        view.Rows(0).Selected = True
        Assert.Equal("Smith", grid.GetValueFromGrid(Of String)("Surname"))
        form.Close()
    End Sub

    ''' <summary>
    ''' A column file name that names no file: after its message the grid shows the default
    ''' results, every column.
    ''' </summary>
    <Fact>
    Public Sub ShowResultsWithAMissingColumnFileShowsTheDefaultResults()
        Dim grid As New CustomisableDataGridView()
        Dim panel As New Panel()
        Dim message As String = Nothing
        Using form As New Form(), timer As New Timer With {.Interval = 100}
            form.Controls.Add(panel)
            form.Show()
            AddHandler timer.Tick,
                Sub()
                    For Each open In Application.OpenForms.OfType(Of Form)().ToArray()
                        If open IsNot form AndAlso open.Visible Then
                            message = open.Text
                            open.Close()
                        End If
                    Next
                End Sub
            timer.Start()
            grid.ShowResults(panel, ClientResults(), CustomGridResultType.Client, "u1", "<GridColumns />", Path.Combine(Path.GetTempPath(), "none" & Guid.NewGuid.ToString("N") & ".xml"), Nothing)
            Assert.True(CType(grid.CustomisedDataView, DataGridView).Columns("Surname").Visible)
        End Using
        Assert.Equal("Missing custom grid config file", message)
    End Sub

    ''' <summary>
    ''' Customising a grid, as the client search screen does it under its own name for the result
    ''' set: ShowConfig opens the configurator on the user's layout; a column added there and saved
    ''' comes back as the new layout XML, keyed by the set's ResultID, and shows in the grid.
    ''' </summary>
    <Fact>
    Public Sub ShowConfigReturnsTheLayoutChosenInTheConfigurator()
        Dim ds = ClientResults()
        Dim folder = Path.Combine(Path.GetTempPath(), "grid" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        CustomGridXmlGenerator.WriteDataSetConfigXmlToFile(ds, CustomGridResultType.Client, folder)
        Dim xml = File.ReadAllText(folder & CustomGridResultType.Client.ToString & ".xml")

        Dim grid As New CustomisableDataGridView()
        Dim panel As New Panel()
        Dim form As New Form()
        form.Controls.Add(panel)
        form.Show()
        grid.AllowConfig = True
        grid.ShowResults(panel, ds, CustomGridResultType.Client, "u1", xml, MetadataFile, Nothing)
        Dim updatedXml As String = Nothing
        AddHandler grid.GridConfigUpdated, Sub(resultType, configXml) updatedXml = configXml

        ' The configurator is modal: the user's choice is made from a timer inside its loop. Any
        ' other window that opens (a question or an error) fails the test and is closed.
        Dim failure As Exception = Nothing
        Dim chosen As Boolean = False
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each open In Application.OpenForms.OfType(Of Form)().ToArray()
                    If open Is form OrElse Not open.Visible Then Continue For
                    If TypeOf open Is CustomGridConfigurator AndAlso Not chosen Then
                        chosen = True
                        Dim configurator = open
                        ' Posted, so the timer keeps ticking while the clicks run.
                        configurator.BeginInvoke(
                            Sub()
                                Try
                                    Dim available = CType(configurator.Controls.Find("AvailableColumnsListBox", True)(0), ListBox)
                                    available.ClearSelected()
                                    available.SelectedIndex = available.FindString("Surname <Surname>")
                                    CType(configurator.Controls.Find("AddSelectedButton", True)(0), Button).PerformClick()
                                    CType(configurator.Controls.Find("SaveButton", True)(0), Button).PerformClick()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
                    Else
                        failure = If(failure, New InvalidOperationException("Window left open: " & open.Text))
                        open.Close()
                    End If
                Next
            End Sub
        timer.Start()
        grid.ShowConfig(CustomGridResultType.Client, xml, xml, MetadataFile, False)
        timer.Stop()

        Assert.Null(failure)
        Dim layout As New Xml.XmlDocument()
        layout.LoadXml(updatedXml)
        Assert.Equal("1", layout.DocumentElement.GetAttribute("resultId"))
        Dim surname = CType(layout.SelectSingleNode("/GridColumns/ConfigurableColumns/Column[@name='Surname']"), Xml.XmlElement)
        Assert.Equal("true", surname.GetAttribute("visible"))
        Assert.Equal("false", CType(layout.SelectSingleNode("/GridColumns/ConfigurableColumns/Column[@name='Forename']"), Xml.XmlElement).GetAttribute("visible"))
        Dim view = CType(grid.CustomisedDataView, DataGridView)
        Assert.True(view.Columns("Surname").Visible)
        Assert.False(view.Columns("Forename").Visible)
        form.Close()
    End Sub

    ''' <summary>
    ''' Ordering columns in the configurator: the order chosen in the list of shown columns holds
    ''' when a column is then removed.
    ''' </summary>
    <Fact>
    Public Sub ConfiguratorKeepsTheOrderChosenWhenAColumnIsRemoved()
        Dim columns = {"ClientRef", "Surname", "Forename"}.Select(Function(name, i) "<Column name=""" & name & """ header=""" & name & """ width=""120"" sort=""none"" visible=""true"" displayorder=""" & (i + 1) & """><Format type=""System.String"" displayformat=""none"" align=""left"" /></Column>")
        Dim xml = "<GridColumns resultId=""1"" resultType=""Client""><ConfigurableColumns>" & String.Concat(columns) & "</ConfigurableColumns></GridColumns>"
        Dim configurator As New CustomGridConfigurator(CustomGridResultType.Client, xml, xml, MetadataFile, False)
        configurator.Show()
        Dim selected = CType(configurator.Controls.Find("SelectedColumnsListBox", True)(0), ListBox)
        Dim press = Sub(name As String) CType(configurator.Controls.Find(name, True)(0), Button).PerformClick()
        selected.ClearSelected()
        selected.SelectedIndex = selected.FindString("Forename <")
        press("MoveUpButton")
        selected.ClearSelected()
        selected.SelectedIndex = selected.FindString("ClientRef <")
        press("RemoveSelectedButton")

        Dim shown = CType(selected.DataSource, DataTable).DefaultView.Cast(Of DataRowView)().Select(Function(c) c("ColumnName") & " " & c("DisplayOrder")).ToArray()
        configurator.Dispose()
        Assert.Equal({"Forename 1", "Surname 2"}, shown)
    End Sub

End Class
