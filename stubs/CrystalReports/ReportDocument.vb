' Stand-in for the Crystal Reports runtime, a report renderer that is not rebuilt. It holds only
' what the program calls: a report document loaded from its .rpt file and given its data, and a
' viewer control that shows that data as a table instead of the designed report.
Imports System.IO

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' A report file and the data it is to show.
    ''' </summary>
    Public Class ReportDocument
        Private _DataSource As DataSet

        ''' <summary>
        ''' Throws FileNotFoundException when the report file is missing.
        ''' </summary>
        Public Sub Load(ByVal filename As String)
            If Not File.Exists(filename) Then Throw New FileNotFoundException("Report file not found", filename)
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _DataSource = dataSet
        End Sub

        Public ReadOnly Property DataSource() As DataSet
            Get
                Return _DataSource
            End Get
        End Property
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Shows the first table of the report's data.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly _Grid As New DataGridView
        Private _ReportSource As Object

        Sub New()
            _Grid.Dock = DockStyle.Fill
            _Grid.ReadOnly = True
            Controls.Add(_Grid)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return _ReportSource
            End Get
            Set(ByVal value As Object)
                _ReportSource = value
                Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If report IsNot Nothing AndAlso report.DataSource IsNot Nothing AndAlso report.DataSource.Tables.Count > 0 Then
                    _Grid.DataSource = report.DataSource.Tables(0)
                Else
                    _Grid.DataSource = Nothing
                End If
            End Set
        End Property
    End Class

End Namespace
