' Holds one table's name and the OleDb adapter and command builder that DBtableAccess assigns to
' it.
Imports System.Data.OleDb

Public Class TableData
    Public TableName As String
    Public DataAdapter As OleDbDataAdapter
    Public CommandBuilder As OleDbCommandBuilder
    Public Sub New(ByVal table As String)
        TableName = table
    End Sub
End Class
