Imports System.IO
Imports crmReports.KeyReporting

''' <summary>
''' Shows DisplayText while the work runs and closes itself when it is done. Without a report the
''' work is the first load of the reports (Reports.GetInstance); with one it is the report's run:
''' the results are written to a CSV file in the temp folder and opened.
''' </summary>
Public Class DialogWait
    Private _report As Report

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal report As Report)
        Me.New()
        _report = report
    End Sub

    Private Sub DialogWait_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Paint the message before the work holds the UI thread.
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Try
            If _report Is Nothing Then
                Reports.GetInstance()
            Else
                _report.GetResults(ResultsFile(_report.Name))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Reports")
        End Try
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    ''' <summary>
    ''' The report's name, with the characters a file name cannot hold replaced by "_", as a .csv
    ''' file in the temp folder.
    ''' </summary>
    Private Shared Function ResultsFile(ByVal name As String) As String
        For Each c As Char In Path.GetInvalidFileNameChars
            name = name.Replace(c, "_"c)
        Next
        Return Path.Combine(Path.GetTempPath, name & ".csv")
    End Function
End Class
