Imports System.Globalization
Imports System.Threading
Imports crmDBA

''' <summary>
''' The rules the data layer's SQL text rests on, which need no server.
''' </summary>
Public Class DataRulesTests

    Private Shared Function Setting(ByVal method As String, ByVal connect As String) As DataAccess.DBSetting
        Dim s As New DataAccess.DBSetting()
        s.ConnectString = connect
        s.Method = method
        ' The program's settings become the global ones that dbDf reads.
        Dim sd As New SystemData(s, New UserData)
        Return s
    End Function

    ''' <summary>
    ''' Dates go into SQL month first: as CONVERT(...,101) on the web service and SQL Server, as a
    ''' #...# literal for Access; a day range runs from 00:00:00 to 23:59:59.
    ''' </summary>
    <Fact>
    Public Sub DbDfWritesMonthFirstDateTextForEachDatabase()
        Dim previous As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        Try
            Dim d As New Date(2024, 3, 7, 9, 5, 0)
            Setting("WS", "http://127.0.0.1/")
            Assert.Equal("CONVERT(datetime, '03/07/2024 9:05:00',101)", DataAccess.dbDf(d))
            Assert.Equal("CONVERT(datetime, '03/07/2024',101)", DataAccess.dbDf(d, True))
            Assert.Equal(" DateDue BETWEEN CONVERT(datetime, '03/07/2024 00:00:00',101) AND CONVERT(datetime, '03/07/2024 23:59:59',101)", DataAccess.dbDf("DateDue", d))

            Setting("MSJET", "Provider=SQLOLEDB;Data Source=server;")
            Assert.Equal("CONVERT(datetime, '03/07/2024 9:05:00',101)", DataAccess.dbDf(d))

            Setting("MSJET", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=crm.mdb;")
            Assert.Equal("#03/07/2024 9:05:00#", DataAccess.dbDf(d))
            Assert.Equal(" DateDue BETWEEN #03/07/2024 00:00:00# AND #03/07/2024 23:59:59#", DataAccess.dbDf("DateDue", d))
        Finally
            Thread.CurrentThread.CurrentCulture = previous
        End Try
    End Sub

    ''' <summary>
    ''' The date text keeps its slashes under a culture whose date separator is a dot.
    ''' </summary>
    <Fact>
    Public Sub DbDfKeepsSlashesUnderADotSeparatedCulture()
        Dim previous As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Try
            Dim d As New Date(2024, 3, 7, 9, 5, 0)
            Setting("WS", "http://127.0.0.1/")
            Assert.Equal("CONVERT(datetime, '03/07/2024 9:05:00',101)", DataAccess.dbDf(d))
            Assert.Equal(" DateDue BETWEEN CONVERT(datetime, '03/07/2024 00:00:00',101) AND CONVERT(datetime, '03/07/2024 23:59:59',101)", DataAccess.dbDf("DateDue", d))
        Finally
            Thread.CurrentThread.CurrentCulture = previous
        End Try
    End Sub

    ''' <summary>
    ''' A text value is trimmed, its quotes doubled and the whole quoted; nothing is ''.
    ''' </summary>
    <Fact>
    Public Sub DbSQuotesTrimsAndDoublesQuotes()
        Assert.Equal("'it''s'", DataAccess.dbS(" it's "))
        Assert.Equal("''", DataAccess.dbS(Nothing))
        Assert.Equal("''", DataAccess.dbS(DBNull.Value))
        Assert.Equal("'12'", DataAccess.dbS(12))
    End Sub

    ''' <summary>
    ''' A key is the clock's ticks in hex followed by a random part, and never the key before it.
    ''' </summary>
    <Fact>
    Public Sub UniqueKeyIsTheClockInHexAndNeverRepeatsTheLastKey()
        Dim before As Long = Now.Ticks
        Dim first As String = DataAccess.uniqueKey()
        Dim second As String = DataAccess.uniqueKey()
        Assert.NotEqual(first, second)
        Assert.Matches("^[0-9A-F]+$", first)
        Dim ticks As Long = Convert.ToInt64(first.Substring(0, Hex(before).Length), 16)
        Assert.InRange(ticks, before, Now.Ticks)
    End Sub

End Class
