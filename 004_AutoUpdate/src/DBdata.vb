' Loads a query's result into a DataSet over SqlClient or OleDb, then writes edits back through
' the same connection and adapter, which stay open between calls. The constructor fills the set
' and attaches a command builder. field reads from the first row, and save pushes pending changes.
' Close saves once more and then releases everything, so it should be the last call.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class DBdata

    Private myConnection As IDbConnection
    Private ad As IDbDataAdapter
    ''' <summary>
    ''' Kept in a field so the builder stays attached to the adapter for the object's lifetime; it
    ''' generates the insert, update and delete commands that Update needs from the select text.
    ''' </summary>
    Private myDataRowsCommandBuilder As Object
    Public ds As DataSet
    Public table As DataTable

    Public Sub New(ByVal strSQL As String, ByVal DBsetup As DataAccess.DBsetupValues)

        Try
            Dim Connectstring As String
            Connectstring = DBsetup.ConnectString

            ' Only the exact text "MSSQL" selects SqlClient; any other method runs the same steps
            ' through OleDb.
            If DBsetup.Method = "MSSQL" Then
                myConnection = New SqlClient.SqlConnection(Connectstring)
                myConnection.Open()
                ad = New SqlClient.SqlDataAdapter()
                ad.SelectCommand = New SqlClient.SqlCommand(strSQL, myConnection)
                ds = New DataSet
                ad.Fill(ds)
                table = ds.Tables(0)
                myDataRowsCommandBuilder = New SqlClient.SqlCommandBuilder(ad)
                Exit Sub
            Else

                myConnection = New OleDb.OleDbConnection(Connectstring)
                myConnection.Open()
                ad = New OleDb.OleDbDataAdapter()
                ad.SelectCommand = New OleDb.OleDbCommand(strSQL, myConnection)
                ds = New DataSet
                ad.Fill(ds)
                table = ds.Tables(0)
                myDataRowsCommandBuilder = New OleDbCommandBuilder(ad)

            End If
        
        Catch ex As Exception
            ' After a failure the message is shown, and the object keeps only the fields set
            ' before it, so ds or table may be Nothing.
            ShowError(ex, strSQL)
        End Try

    End Sub

    Public Function field(ByVal strField As String) As String

        ' Reads row 0 only, so the query must return at least one row; a DBNull value comes back
        ' as an empty string.
        If IsDBNull(table.Rows(0).Item(strField)) Then
            field = "" 'if null use blank
        Else
            field = table.Rows(0).Item(strField)
        End If
    End Function

    Public Sub save()
        If ds.HasChanges() Then
            ad.Update(ds)
        End If
    End Sub


    Public Sub Close()
        Try
            If ds.HasChanges() Then
                ad.Update(ds)
            End If

            myConnection.Close()
            myConnection = Nothing
            ds = Nothing
            ad = Nothing
            table = Nothing
            myDataRowsCommandBuilder = Nothing
        Catch ex As Exception
            If myConnection IsNot Nothing Then myConnection.Close()
            ShowError(ex)
        End Try
    End Sub

End Class
