Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DataAccess
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' The constructor runs the SELECT at once and keeps the first result set in table. Method "MSSQL"
''' uses SqlClient, "WS" only shows a message, and any other value goes through OleDb. When the
''' query fails, or for "WS", table stays Nothing, so callers must check it before use.
''' </summary>
Public Class DBdata
    Private myConnection As IDbConnection
    Private ad As IDbDataAdapter

    Public ds As DataSet
    Public table As DataTable

    Public Sub New(ByVal strSQL As String, ByVal DBsetup As DBSetting)

        ' ds is created before the Try, so it is an empty DataSet rather than Nothing even when
        ' the connection or query fails.
        ds = New DataSet

        Try
            Dim ConnectString As String = DBsetup.ConnectString
            If DBsetup.Method = "MSSQL" Then
                myConnection = New SqlConnection(ConnectString)
                myConnection.Open()
                ad = New SqlDataAdapter()
                ad.SelectCommand = New SqlCommand(strSQL, myConnection)
                ' The connection is already open, so Fill leaves it open; it is closed explicitly
                ' further down.
                ad.Fill(ds)
                ' Only the first result set is kept. A statement that returns no rows still yields
                ' a table, but one that returns no result set makes Tables(0) throw, which the
                ' Catch below handles.
                table = ds.Tables(0)
            ElseIf DBsetup.Method = "WS" Then
                ' No connection is created on this path, which is why the Close below checks for
                ' Nothing.
                MsgBox("Please contact support", MsgBoxStyle.Information, "The Key")
            Else
                myConnection = New OleDbConnection(ConnectString)
                myConnection.Open()
                ad = New OleDbDataAdapter()
                ad.SelectCommand = New OleDbCommand(strSQL, myConnection)
                ad.Fill(ds)
                table = ds.Tables(0)

            End If
            ad = Nothing
            If myConnection IsNot Nothing Then myConnection.Close()
            myConnection = Nothing
        Catch ex As Exception
            ' The error is logged together with the settings and SQL text, and is not rethrown, so
            ' the caller sees only a missing table.
            RecordToErrorTextFile(ex, DBsetup, strSQL)
            If myConnection IsNot Nothing Then myConnection.Close()
        End Try
    End Sub
End Class


''' <summary>
''' Each method opens its own connection for a single call and closes it before returning. Failures
''' are logged and reported through the return value, never thrown.
''' </summary>
Public Class DBsql
    Public Function Execute(ByVal strSQL As String, ByVal DBsetup As DBSetting) As Boolean
        Dim db As IDbCommand = Nothing

        Try
            Dim ConnectString As String = DBsetup.ConnectString
            ' Unlike DBdata, there is no "WS" case here, so every Method other than "MSSQL" is
            ' sent to OleDb.
            If DBsetup.Method = "MSSQL" Then
                Dim myConnection1 As New SqlConnection(ConnectString)
                db = New SqlCommand(strSQL)
                db.Connection = myConnection1
                myConnection1.Open()
                db.ExecuteNonQuery()
                ' db.Connection and myConnection1 are the same object. The second Close finds the
                ' connection already closed.
                db.Connection.Close()
                myConnection1.Close()
                myConnection1 = Nothing
            Else
                Dim myConnection1 As New OleDbConnection(ConnectString)
                db = New OleDbCommand(strSQL)
                db.Connection = myConnection1
                myConnection1.Open()
                db.ExecuteNonQuery()
                db.Connection.Close()
                myConnection1.Close()
                myConnection1 = Nothing
            End If
        Catch ex As Exception
            RecordToErrorTextFile(ex, DBsetup, strSQL)
            ' This closes the connection when a step after Open fails, for example when
            ' ExecuteNonQuery throws on bad SQL.
            If db IsNot Nothing AndAlso db.Connection IsNot Nothing Then db.Connection.Close()
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns the first column of the first row. Nothing is returned both for an empty result and
    ''' for a logged error, while a database NULL comes back as DBNull.
    ''' </summary>
    Public Function ExecuteScaler(ByVal strSQL As String, ByVal DBsetup As DBSetting) As Object
        Dim db As IDbCommand = Nothing
        Dim returnvalue As Object

        Try
            Dim ConnectString As String = DBsetup.ConnectString
            If DBsetup.Method = "MSSQL" Then
                Dim myConnection1 As New SqlConnection(ConnectString)
                db = New SqlCommand(strSQL)
                db.Connection = myConnection1
                myConnection1.Open()
                returnvalue = db.ExecuteScalar
                db.Connection.Close()
                myConnection1.Close()
                myConnection1 = Nothing
            Else
                Dim myConnection1 As New OleDbConnection(ConnectString)
                db = New OleDbCommand(strSQL)
                db.Connection = myConnection1
                myConnection1.Open()
                returnvalue = db.ExecuteScalar
                db.Connection.Close()
                myConnection1.Close()
                myConnection1 = Nothing
            End If
        Catch ex As Exception
            RecordToErrorTextFile(ex, DBsetup, strSQL)
            If db IsNot Nothing AndAlso db.Connection IsNot Nothing Then db.Connection.Close()
            returnvalue = Nothing
        End Try

        Return returnvalue
    End Function

    Public Function ExecuteStoredProcedure(ByVal StoredProcedureName As String, ByVal DBsetup As DBSetting, ByVal ParameterList As Hashtable) As Boolean

        Dim ConnectString As String = ""
        Dim command As IDbCommand = Nothing
        Try
            ConnectString = DBsetup.ConnectString
            If DBsetup.Method = "MSSQL" Then
                Dim myConnection1 As New SqlConnection(ConnectString)
                command = New SqlCommand
                command.Connection = myConnection1
                command.CommandType = CommandType.StoredProcedure
                command.CommandText = StoredProcedureName

                myConnection1.Open()
                ' DeriveParameters asks the server for the procedure's parameter list, so the
                ' connection must already be open at this point. Hashtable keys must match the
                ' derived names exactly. A key that is not among them makes the Parameters lookup
                ' fail, which ends in the Catch and a False result.
                SqlCommandBuilder.DeriveParameters(command)

                ' A null or empty ParameterList, or a procedure without parameters, skips
                ' assignment and runs the procedure with the derived defaults.
                If (Not (ParameterList) Is Nothing) AndAlso (ParameterList.Count > 0) AndAlso (command.Parameters.Count > 0) Then
                    Dim key As String
                    For Each key In ParameterList.Keys
                        command.Parameters(key).Value = ParameterList(key)
                    Next
                End If
                command.Prepare()

                command.ExecuteNonQuery()
                command.Connection.Close()
                myConnection1.Close()
                myConnection1 = Nothing
            Else
                Dim myConnection1 As New OleDbConnection(ConnectString)
                command = New OleDbCommand
                command.Connection = myConnection1
                command.CommandType = CommandType.StoredProcedure
                command.CommandText = StoredProcedureName

                myConnection1.Open()
                OleDbCommandBuilder.DeriveParameters(command)

                If (Not (ParameterList) Is Nothing) AndAlso (ParameterList.Count > 0) AndAlso (command.Parameters.Count > 0) Then
                    Dim key As String
                    For Each key In ParameterList.Keys
                        command.Parameters(key).Value = ParameterList(key)
                    Next
                End If
                command.Prepare()

                command.ExecuteNonQuery()
                command.Connection.Close()
                myConnection1.Close()
                myConnection1 = Nothing
            End If
            Return True
        Catch ex As Exception
            ' The procedure name is logged in place of SQL text.
            RecordToErrorTextFile(ex, DBsetup, StoredProcedureName)
            If command IsNot Nothing AndAlso command.Connection IsNot Nothing Then command.Connection.Close()
            Return False
        End Try
    End Function
End Class

''' <summary>
''' The constructor opens a live reader that holds its connection, so callers must call close when
''' finished. The provider is chosen from the shared _DBsettings, not from the connection string
''' passed in.
''' </summary>
Public Class DBreader
    Private myConnection As IDbConnection
    Public data As IDataReader

    Public Sub New(ByVal strSQL As String, ByVal ConnectString As String)
        Dim db As IDbCommand
        Try
            ConnectString = ConnectString
            If _DBsettings.Method = "MSSQL" Then
                myConnection = New SqlConnection(ConnectString)
                db = New SqlCommand(strSQL, myConnection)
                db.Connection.Open()
                ' This branch does not use CloseConnection, so the connection stays open until
                ' close() runs.
                data = db.ExecuteReader()
            Else
                myConnection = New OleDbConnection(ConnectString)
                db = New OleDbCommand(strSQL, myConnection)
                db.Connection.Open()

                ' With CloseConnection, closing the reader also closes the OleDb connection.
                data = db.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            End If
        Catch ex As Exception
            ' On failure, data stays Nothing and the error is shown, not thrown.
            ShowError(ex, strSQL)
        End Try
    End Sub

    Public Sub close()
        Try
            ' The reader is closed before its connection. Any exception from either step goes to
            ' ShowError.
            If data IsNot Nothing Then data.Close()
            myConnection.Close()
            data = Nothing
            myConnection = Nothing
        Catch ex As Exception
            ShowError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' field turns DBNull into an empty string so callers can use values directly as text. The
    ''' reader must be positioned on a row by Read, and strName must name a column in the result.
    ''' </summary>
    Public Function field(ByVal strName As String) As Object
        If data(strName) Is DBNull.Value Then
            Return ""
        Else
            Return data(strName)
        End If
    End Function
End Class
