''' <summary>
''' Shows a report made from reports.xml and its data.
''' </summary>
Public Class ReportViewer

    Public Sub New(ByVal Report As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        InitializeComponent()
        CrystalReportViewer1.ReportSource = Report
    End Sub

End Class
