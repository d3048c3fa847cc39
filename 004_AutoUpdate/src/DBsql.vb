' Runs one statement that returns no rows, such as an insert or update, on a fresh connection
' chosen by the setup's method. The connection is opened and closed within the call. Any failure
' is reported through ShowError instead of being thrown to the caller.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class DBsql

    Public Sub Execute(ByVal strSQL As String, ByVal DBsetup As DataAccess.DBsetupValues)


        Try
            Dim Connectstring As String
            Connectstring = DBsetup.ConnectString

            If DBsetup.Method = "MSSQL" Then
                Dim myConnection As New sqlclient.SqlConnection(Connectstring)
                Dim myCommand As New SqlCommand(strSQL)
                myCommand.Connection = myConnection
                Try
                    myConnection.Open()
                    ' The affected-row count is discarded.
                    myCommand.ExecuteNonQuery()
                Finally
                    ' Finally closes the connection even when the statement throws; the exception
                    ' then reaches the outer Catch.
                    myConnection.Close()
                End Try
                myConnection = Nothing
                Exit Sub
            Else

                Dim myConnection As New OleDb.OleDbConnection(Connectstring)
                Dim myCommand As New OleDb.OleDbCommand(strSQL)
                myCommand.Connection = myConnection
                Try
                    myConnection.Open()
                    myCommand.ExecuteNonQuery()
                Finally
                    myConnection.Close()
                End Try
                myConnection = Nothing

            End If

        Catch ex As Exception
            ShowError(ex, strSQL)
        End Try

    End Sub
End Class
