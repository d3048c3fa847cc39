Option Explicit On


Imports System.Data.OleDb

''' <summary>
''' Keeps usage events in an Access file, mi.mdb, beside the executable. AddLog appends rows, and
''' Sync sends every stored row to the web service and then empties the table.
''' </summary>
Public Class cMI

    Public Function AddLog(ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String) As Boolean
        Dim SQL As String

        ' Numeric fields are concatenated into the text, while the four strings go as ?
        ' placeholders that RunSQL binds in the order given.
        SQL = "Insert into log (Event_Type,CDVersion,License_Key,Install_ID,User_Name,Notes) VALUES (" & Event_Type & "," & CDVersion & ",?,?,?,?)"
        RunSQL(SQL, License_Key, Install_ID, User_Name, Notes)
        ' Returns True even when the insert failed, because RunSQL swallows its exceptions.
        Return True
    End Function


    Public Sub Sync()

        Dim service As sollaVik.MI
        Dim dr As DataRow
        Dim ds As DataSet
        Try
            service = New sollaVik.MI

            ' If reading fails, GetMIrecords returns Nothing, the next line throws, and the catch
            ' ends Sync quietly.
            ds = GetMIrecords()

            For Each dr In ds.Tables(0).Rows
                service.AddLog("YOUR_MI_SERVICE_KEY", dr("Created_Date"), dr("Event_Type"), dr("Cdversion"), dr("License_Key"), dr("Install_ID"), dr("User_Name"), dr("notes"))
            Next

            ' Runs only after every row was sent. A failure partway leaves all rows stored, so the
            ' rows already sent are sent again next time.
            RunSQL("delete * from log")
        Catch ex As Exception

        End Try



    End Sub
    Public Sub New()
        If Dir(MIDataFile) = "" Then

        End If
    End Sub

    Private Function MIDataFile() As String
        MIDataFile = Windows.Forms.Application.StartupPath & "\mi.mdb"
    End Function

    Private Sub RunSQL(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim conn As OleDbConnection
        Dim cmd As OleDbCommand

        Try
            Dim ConnectionString As String = "Provider=Microsoft.JET.OLEDB.4.0;data source=" & MIDataFile()
            conn = New OleDbConnection(ConnectionString)
            conn.Open()
            cmd = New OleDbCommand(sql)
            For Each value As Object In values
                ' OleDb binds parameters by position, not by name; Nothing is sent as an empty
                ' string.
                cmd.Parameters.AddWithValue("?", If(value, ""))
            Next
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        Catch ex As Exception
        Finally
            ' After a successful Close, conn is already Nothing, so this disposes only on the
            ' failure path.
            If conn IsNot Nothing Then conn.Dispose()
        End Try
    End Sub

    Private Function GetMIrecords() As DataSet
        Dim Adapter As OleDbDataAdapter
        Dim SelectSQL As String
        Dim ConnectionString As String
        Dim conn As OleDbConnection
        Dim logData As DataSet

        Try
            ConnectionString = "Provider=Microsoft.JET.OLEDB.4.0;data source=" & MIDataFile()
            SelectSQL = "select * from log"
            logData = New DataSet

            conn = New OleDbConnection(ConnectionString)
            conn.Open()

            Adapter = New OleDbDataAdapter(SelectSQL, conn)
            Adapter.Fill(logData, "log")

            Return logData

        Catch ex As Exception
        Finally
            If conn IsNot Nothing Then conn.Dispose()
        End Try

    End Function

End Class
