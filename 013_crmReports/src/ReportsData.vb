Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

' The fixed reports of Config\reports.xml (compliance, business and commission sections), which
' the program runs as Crystal reports or, through ExcelReport, in Excel. They live in the
' namespace crmReports.crmReports so that this Report does not hide KeyReporting.Report, the
' ad-hoc report, in the files of this part.
Namespace crmReports

    ''' <summary>
    ''' The contents of reports.xml: a version and the reports of each section.
    ''' </summary>
    Public Class ReportList
        Public Version As String
        Public Compliance() As Report = {}
        Public Business() As Report = {}
        Public Commission() As Report = {}
    End Class

    ''' <summary>
    ''' One report of reports.xml. Its sql may hold the tokens ReportFunc.GetSql replaces; filename
    ''' is the Crystal report file and excelData, when present, lays the report out over Excel
    ''' sheets. accesslevel "All" or "Branch" limits who sees it, Version the CD version it is for.
    ''' </summary>
    Public Class Report
        Public Description As String
        Public sql As String
        Public tablename As String
        Public filename As String
        Public helptext As String
        Public accesslevel As String
        Public Version As String
        Public excelData As excelData

        ''' <summary>
        ''' The report list shows the description.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    ''' <summary>
    ''' The Excel layout of a report: one entry per sheet.
    ''' </summary>
    Public Class excelData
        Public excelSheets() As excelSheet = {}
    End Class

    Public Class excelSheet
        Public name As String
        Public values() As excelValue = {}
    End Class

    ''' <summary>
    ''' What goes into the cells from cell to cell2 (cell2 empty: the one cell): the rows of a
    ''' SELECT, FORMAT keywords, a CHART (skipped), an "=" formula or a text.
    ''' </summary>
    Public Class excelValue
        Public cell As String
        Public cell2 As String
        Public value As String
    End Class

    ''' <summary>
    ''' The choices the user makes before a report runs.
    ''' </summary>
    Public Class ReportParameters
        Public Advisor As String
        Public Branch As String
        Public StartDate As Date
        Public EndDate As Date
        Public Pipeline As String
        Public BisSource As String
        Public BisCode As String
        Public Region As String
    End Class

    ''' <summary>
    ''' Loads reports.xml and keeps what it read for GetReports.
    ''' </summary>
    Public Class ReportsData
        Private Shared _reports As ReportList

        ''' <summary>
        ''' Throws when the file is missing or not a report list; GetReports then returns Nothing.
        ''' </summary>
        Public Shared Sub Load(ByVal filename As String)
            _reports = Nothing
            Dim readerSettings As New XmlReaderSettings
            readerSettings.DtdProcessing = DtdProcessing.Prohibit
            readerSettings.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(filename, readerSettings)
                _reports = DirectCast(New XmlSerializer(GetType(ReportList)).Deserialize(reader), ReportList)
            End Using
        End Sub

        Public Shared Function GetReports() As ReportList
            Return _reports
        End Function
    End Class

    ''' <summary>
    ''' Puts the report parameters into the sql of a report.
    ''' </summary>
    Public Class ReportFunc

        ''' <summary>
        ''' Replaces each token with a SQL literal for the current database: pSTARTDATE with the
        ''' start of the start date, pENDDATE with the last second of the end date (both through
        ''' DataAccess.dbDf), pADVISOR/pOPTADVISOR, pBRANCH/pOPTBRANCH, pPIPELINE/pOPTPIPELINE,
        ''' pBISSOURCE and pOPTREGION with the quoted value (DataAccess.dbS). An optional token stands
        ''' for '' when nothing is chosen, so its sql is written e.g.
        ''' (pOPTBRANCH = '' OR Branch = pOPTBRANCH).
        ''' </summary>
        Public Shared Function GetSql(ByVal sql As String, ByVal parm As ReportParameters) As String
            If sql Is Nothing Then Return sql
            sql = sql.Replace("pSTARTDATE", crmDBA.DataAccess.dbDf(parm.StartDate.Date))
            sql = sql.Replace("pENDDATE", crmDBA.DataAccess.dbDf(parm.EndDate.Date.AddDays(1).AddSeconds(-1)))
            sql = sql.Replace("pOPTADVISOR", crmDBA.DataAccess.dbS(parm.Advisor))
            sql = sql.Replace("pADVISOR", crmDBA.DataAccess.dbS(parm.Advisor))
            sql = sql.Replace("pOPTBRANCH", crmDBA.DataAccess.dbS(parm.Branch))
            sql = sql.Replace("pBRANCH", crmDBA.DataAccess.dbS(parm.Branch))
            sql = sql.Replace("pOPTPIPELINE", crmDBA.DataAccess.dbS(parm.Pipeline))
            sql = sql.Replace("pPIPELINE", crmDBA.DataAccess.dbS(parm.Pipeline))
            sql = sql.Replace("pBISSOURCE", crmDBA.DataAccess.dbS(parm.BisSource))
            sql = sql.Replace("pOPTREGION", crmDBA.DataAccess.dbS(parm.Region))
            Return sql
        End Function
    End Class

    ''' <summary>
    ''' Makes the Crystal report document of a report from its file and its data.
    ''' </summary>
    Public Class KCrystalReports

        ''' <summary>
        ''' Throws FileNotFoundException when the report file is missing. The data already holds
        ''' the parameters' selection (ReportFunc.GetSql).
        ''' </summary>
        Public Shared Function CreateCrystalReport(ByVal filename As String, ByVal data As DataSet, ByVal parm As ReportParameters) As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rpt.Load(filename)
            rpt.SetDataSource(data)
            Return rpt
        End Function
    End Class

End Namespace
