' Wraps a report object in event arguments, storing the passed reference unchanged for handlers.
Imports CrystalDecisions.Shared

Public Class ReportEventArgs
    Inherits EventArgs

    Public report As KeyReporting.Report

    Public Sub New(ByVal report As KeyReporting.Report)
        Me.report = report
    End Sub
End Class
