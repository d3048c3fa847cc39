Imports System.IO
Imports GalnoRix.TheKey.Client.UI.UserControls.CustomGrid

Public Class CustomGridTests

    ''' <summary>
    ''' The grid's job: the default column file written for a result set drives the grid that
    ''' ShowResults builds for it, and the selected row's values are read back by name.
    ''' </summary>
    <Fact>
    Public Sub ShowResultsBuildsTheGridFromTheColumnXml()
        Dim ds As New DataSet("Results")
        Dim t = ds.Tables.Add("Clients")
        t.Columns.Add("ClientRef", GetType(Integer))
        t.Columns.Add("Surname", GetType(String))
        t.PrimaryKey = New DataColumn() {t.Columns("ClientRef")}
        t.Rows.Add(7, "Smith")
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
        grid.ShowResults(panel, ds, CustomGridResultType.ClientSearchResults, "u1", xml, file, Nothing)
        Dim view = CType(grid.CustomisedDataView, DataGridView)
        Assert.Equal(1, view.Rows.Count)
        view.Rows(0).Selected = True
        Assert.Equal("Smith", grid.GetValueFromGrid(Of String)("Surname"))
        form.Close()
    End Sub

End Class
