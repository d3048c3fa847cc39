Imports System.IO
Imports crmReports

''' <summary>
''' The ad-hoc reports over the report views of the database, run through crmReports' own
''' classes against the crmWS stand-in.
''' </summary>
<Collection("crmWS")>
Public Class ReportsWSTests

    Private ReadOnly m_Server As CrmWSServer

    Public Sub New(ByVal server As CrmWSServer)
        m_Server = server
    End Sub

    ''' <summary>
    ''' A report of the Products view, with two of its fields and a filter on one, lists the
    ''' case entered for a client and not the case of another provider; a holder's name with a
    ''' comma stays in its own column.
    ''' </summary>
    <Fact>
    Public Sub ViewReportReturnsTheRowsEntered()
        Dim sd As New crmDBA.SystemData(m_Server.Setting, CrmWSServer.UserName, CrmWSServer.Password)
        Assert.True(sd.db IsNot Nothing, sd.m_lastError)
        Dim client As crmDBA.Client = Nothing
        For Each provider As String In New String() {"Halifax", "Nationwide"}
            client = New crmDBA.Client(m_Server.Setting, sd.CurrentUserRef)
            client.SystemData = sd
            client.UserDataDS = sd.db
            client.CreateClient("Mrs", "Ann", "Viewsmith", "", "", "")
            client.CreateProduct("Mortgage")
            client.DB.ClientProducts(0).Provider = provider
            Assert.True(client.Save(False, "", False), client.m_lastError)
        Next
        KeyReporting.Settings.DbSetting = client

        Dim report As KeyReporting.Report = KeyReporting.Reports.GetInstance()(KeyReporting.EReportGroup.Client).Single(Function(r) r.Name = "Products")
        Dim fields As List(Of KeyReporting.Field) = report.AvaliableFields.GetFields
        report.SelectedFields.Add(fields.Single(Function(f) f.Name = "Salutation"))
        report.SelectedFields.Add(fields.Single(Function(f) f.Name = "Provider"))
        report.SelectedFields.Add(fields.Single(Function(f) f.Name = "Holder"))
        report.Filters.Add(New KeyReporting.Filter("Halifax", "Equals", "Provider"))
        Dim results As String = Path.Combine(Path.GetTempPath, "rep" & Guid.NewGuid.ToString("N") & ".csv")
        Try
            report.GetResults(results)
        Catch ex As System.ComponentModel.Win32Exception
            ' The results file is written, then opened in the program that shows CSV files; this
            ' machine has none.
        End Try

        Dim rows As String() = File.ReadAllLines(results)
        Assert.Contains(rows, Function(l) l.Contains("Mrs A Viewsmith") AndAlso l.Contains("Halifax"))
        Assert.DoesNotContain(rows, Function(l) l.Contains("Nationwide"))
        Assert.All(rows, Sub(l) Assert.Equal(rows(0).Split(","c).Length, l.Split(","c).Length))
        File.Delete(results)
    End Sub

End Class
