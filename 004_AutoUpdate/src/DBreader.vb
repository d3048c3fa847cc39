' Runs a query and exposes a forward-only reader that owns its connection. The caller must advance
' data with Read before calling field for each column, and then calls close to release both reader
' and connection.
Imports System.Data.sqlclient
Imports System.Data.OleDb
Public Class DBreader

    Private myConnection As IDbConnection
    Public data As IDataReader

    Public Sub New(ByVal strSQL As String, ByVal DBsetup As DataAccess.DBsetupValues)

        Try
            Dim Connectstring As String
            Connectstring = DBsetup.ConnectString

            If DBsetup.Method = "MSSQL" Then
                myConnection = New sqlconnection(Connectstring)
                Dim myCommand As New sqlcommand(strSQL, myConnection)
                myCommand.Connection.Open()
                ' CloseConnection ties the connection to the reader, so closing data also closes
                ' the connection.
                data = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
                Exit Sub
            Else
                myConnection = New OleDbConnection(Connectstring)
                Dim myCommand As New OleDbCommand(strSQL, myConnection)
                myCommand.Connection.Open()
                data = myCommand.ExecuteReader(CommandBehavior.CloseConnection)
            End If
            
        Catch ex As Exception
            ShowError(ex, strSQL)
        End Try

    End Sub

    Public Sub close()
        Try
            ' data is Nothing when the constructor failed before ExecuteReader returned.
            If data IsNot Nothing Then data.Close()
            myConnection.Close()
            data = Nothing
            myConnection = Nothing
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' No return type is declared, so the column value comes back as an Object unchanged and DBNull
    ''' becomes an empty string; the reader must be positioned on a row.
    ''' </summary>
    Public Function field(ByVal strName As String)


        If data(strName) Is DBNull.Value Then
            field = "" 'if null use blank
        Else
            field = data(strName)
        End If

    End Function

End Class
