Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Imports crmReports
Imports crmReports.crmReports

''' <summary>
''' One class, so that the tests of the shared report settings never run side by side.
''' </summary>
Public Class ReportsTests

    Private Const SS As String = "urn:schemas-microsoft-com:office:spreadsheet"

    Public Sub New()
        ' dbDf, which GetSql uses, writes dates for the connection the program last opened.
        Dim setting As New crmDBA.DataAccess.DBSetting("http://127.0.0.1:1/", Path.GetTempPath)
        setting.Method = "WS"
        KeyReporting.Settings.DbSetting = New crmDBA.Client(setting, "na")
    End Sub

    ''' <summary>
    ''' The sheets of a saved workbook, in tab order, each as "R1C2" -> cell text.
    ''' </summary>
    Private Shared Function ReadWorkbook(ByVal file As String) As List(Of KeyValuePair(Of String, Dictionary(Of String, String)))
        Dim doc As New XmlDocument
        doc.Load(file)
        Dim ns As New XmlNamespaceManager(doc.NameTable)
        ns.AddNamespace("ss", SS)
        Dim sheets As New List(Of KeyValuePair(Of String, Dictionary(Of String, String)))
        For Each sheet As XmlElement In doc.SelectNodes("/ss:Workbook/ss:Worksheet", ns)
            Dim cells As New Dictionary(Of String, String)
            For Each cell As XmlElement In sheet.SelectNodes("ss:Table/ss:Row/ss:Cell", ns)
                cells.Add("R" & CType(cell.ParentNode, XmlElement).GetAttribute("Index", SS) & "C" & cell.GetAttribute("Index", SS), cell.InnerText)
            Next
            sheets.Add(New KeyValuePair(Of String, Dictionary(Of String, String))(sheet.GetAttribute("Name", SS), cells))
        Next
        Return sheets
    End Function

    Private Shared Function TempFile(ByVal extension As String) As String
        Return Path.Combine(Path.GetTempPath, "rep" & Guid.NewGuid.ToString("N") & extension)
    End Function

    ''' <summary>
    ''' A report's rows go to Excel (the stand-in found by CreateObject) under a header; key
    ''' columns keep their place but stay blank, strings are trimmed and a null is an empty cell.
    ''' </summary>
    <Fact>
    Public Sub OpenExcelSavesTheRowsUnderTheirHeaders()
        Dim ds As New DataSet
        Dim t As DataTable = ds.Tables.Add("Cases")
        t.Columns.Add("ClientRef", GetType(String))
        t.Columns.Add("Surname", GetType(String))
        t.Columns.Add("Amount", GetType(Double))
        t.Rows.Add("C1", "Smith   ", 1250.5)
        t.Rows.Add("C2", DBNull.Value, 99.0)
        Dim file As String = TempFile(".xml")

        Dim excel As New ExcelReport
        Assert.True(excel.OpenExcel(ds, "Cases", file), excel.LastError)

        Dim sheets = ReadWorkbook(file)
        Assert.Equal("Cases", sheets(0).Key)
        Dim cells = sheets(0).Value
        Assert.False(cells.ContainsKey("R1C1"))
        Assert.Equal("Surname", cells("R1C2"))
        Assert.Equal("Amount", cells("R1C3"))
        Assert.False(cells.ContainsKey("R2C1"))
        Assert.Equal("Smith", cells("R2C2"))
        Assert.Equal("1250.5", cells("R2C3"))
        Assert.False(cells.ContainsKey("R3C2"))
        Assert.Equal("99", cells("R3C3"))
    End Sub

    ''' <summary>
    ''' A reports.xml Excel layout makes one sheet per entry (each added before the last, so in
    ''' reverse order); texts get the parameters, formulas go in as they are, FORMAT and CHART rows
    ''' write nothing.
    ''' </summary>
    <Fact>
    Public Sub CreateLaysOutTheSheetsOfAnExcelReport()
        Dim layout As New excelData
        Dim summary As New excelSheet
        summary.name = "Summary"
        summary.values = New excelValue() {
            New excelValue With {.cell = "A1", .value = "Branch pBRANCH"},
            New excelValue With {.cell = "A1", .cell2 = "C1", .value = "FORMAT BOLD BORDER"},
            New excelValue With {.cell = "B2", .value = "=SUM(B3:B9)"},
            New excelValue With {.cell = "D1", .value = "CHART pie"}}
        Dim notes As New excelSheet
        notes.name = "Notes"
        notes.values = New excelValue() {New excelValue With {.cell = "A1", .value = "Notes"}}
        layout.excelSheets = New excelSheet() {summary, notes}
        Dim parm As New ReportParameters
        parm.Branch = "North"
        Dim file As String = TempFile(".xml")

        Dim excel As New ExcelReport
        Assert.True(excel.Create(layout, parm, file), excel.LastError)

        Dim sheets = ReadWorkbook(file)
        Assert.Equal(New String() {"Notes", "Summary", "Sheet1"}, sheets.ConvertAll(Function(s) s.Key).ToArray)
        Dim cells = sheets(1).Value
        Assert.Equal("Branch 'North'", cells("R1C1"))
        Assert.Equal("=SUM(B3:B9)", cells("R2C2"))
        Assert.Equal(2, cells.Count)
        Assert.Equal("Notes", sheets(0).Value("R1C1"))
    End Sub

    ''' <summary>
    ''' The tokens of a report's sql become SQL literals: the whole days from start to end, quoted
    ''' values with their quotes doubled, and '' for an optional value left empty.
    ''' </summary>
    <Fact>
    Public Sub GetSqlPutsTheParametersInAsLiterals()
        Dim parm As New ReportParameters
        parm.StartDate = New Date(2024, 1, 31, 15, 10, 0)
        parm.EndDate = New Date(2024, 3, 1)
        parm.Advisor = "O'Brien"
        Dim sql As String = ReportFunc.GetSql("SELECT * FROM ClientProducts WHERE Date BETWEEN pSTARTDATE AND pENDDATE AND Advisor = pADVISOR AND (pOPTBRANCH = '' OR Branch = pOPTBRANCH)", parm)
        Assert.Equal("SELECT * FROM ClientProducts WHERE Date BETWEEN CONVERT(datetime, '01/31/2024 0:00:00',101) AND CONVERT(datetime, '03/01/2024 23:59:59',101) AND Advisor = 'O''Brien' AND ('' = '' OR Branch = '')", sql)
    End Sub

    ''' <summary>
    ''' reports.xml gives the sections' reports, listed by their description; a file that is
    ''' missing throws and leaves no reports.
    ''' </summary>
    <Fact>
    Public Sub ReportsDataLoadsTheSectionsOfReportsXml()
        Dim file As String = TempFile(".xml")
        IO.File.WriteAllText(file,
            "<ReportList><Version>7</Version><Compliance><Report><Description>Cases by advisor</Description>" &
            "<sql>SELECT Advisor FROM ClientProducts</sql><tablename>Cases</tablename><filename>cases.rpt</filename>" &
            "<accesslevel>All</accesslevel><excelData><excelSheets><excelSheet><name>Cases</name><values>" &
            "<excelValue><cell>A1</cell><value>Cases</value></excelValue></values></excelSheet></excelSheets></excelData>" &
            "</Report></Compliance></ReportList>")

        ReportsData.Load(file)
        Dim list As ReportList = ReportsData.GetReports()
        Assert.Equal("7", list.Version)
        Assert.Empty(list.Business)
        Dim rpt As Report = list.Compliance(0)
        Assert.Equal("Cases by advisor", rpt.ToString)
        Assert.Equal("cases.rpt", rpt.filename)
        Assert.Equal("Cases", rpt.excelData.excelSheets(0).values(0).value)

        Assert.ThrowsAny(Of Exception)(Sub() ReportsData.Load(file & ".missing"))
        Assert.Null(ReportsData.GetReports())
    End Sub

    ''' <summary>
    ''' The query of an ad-hoc report: the chosen fields of its view, the filters joined by the
    ''' report's operator, the branch restriction, the sort; a marketing report adds the client.
    ''' </summary>
    <Fact>
    Public Sub AdHocReportSqlJoinsFieldsFiltersRestrictionAndSort()
        Dim rpt As New KeyReporting.Report
        rpt.ViewName = "vwReports_Cases"
        Dim amount As New KeyReporting.Field("Amount")
        amount.Type = KeyReporting.EType.Numeric
        rpt.SelectedFields.Add(New KeyReporting.Field("Surname"))
        rpt.SelectedFields.Add(amount)
        rpt.Filters.Add(New KeyReporting.Filter("O'Neil", "Begins with", "Surname"))
        rpt.Filters.Add(New KeyReporting.Filter("100", "Greater Than", "Amount"))
        rpt.Filters.Logical_Operator = KeyReporting.ELogicalOperator.OR
        rpt.AddSortOrder(amount, KeyReporting.ESortOrder.Descending)
        rpt.Type = KeyReporting.ReportType.Marketing
        KeyReporting.Reports.Branch = "North"
        KeyReporting.Reports.SetUserRestrictions(True, False)
        Try
            Dim sql As String = Regex.Replace(rpt.SqlString, "\s+", " ").Trim
            Assert.Equal("SELECT [Surname],[Amount],[ClientRef] as clientRef FROM [vwReports_Cases] WHERE ( [Surname] Like 'O''Neil%' OR [Amount] > '100' ) AND ( [hidden Branch] = 'North' ) ORDER BY [Amount] DESC", sql)
        Finally
            KeyReporting.Reports.SetUserRestrictions(False, False)
        End Try
    End Sub

End Class
