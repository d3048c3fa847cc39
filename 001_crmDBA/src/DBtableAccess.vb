''' <summary>
''' Reads and saves a set of named tables over one OleDb connection, which the constructor opens and
''' which stays open until Close. AddTable registers table names. Read fills TempDS with one adapter
''' per table. Save depends on those adapters: it merges the changed data into TempDS and writes
''' each table back.
''' </summary>
Public Class DBtableAccess
    Public TempDS As DataSet
    Public CurrentTable As TableData
    Private Tables As New Collection
    Private myConnection As IDbConnection
    Private m_DBsetting As DBSetting
    Public Sub AddTable(ByVal tablename As String)
        Tables.Add(New TableData(tablename))
    End Sub
    Public Sub New(ByVal DBvalue As DBSetting)
        myConnection = New System.Data.OleDb.OleDbConnection(DBvalue.ConnectString)
        myConnection.Open()
        m_DBsetting = DBvalue
    End Sub
    Public Sub Read(ByVal SQLtemplate As String, ByVal para1 As String)
        Dim strSQL As String
        For Each CurrentTable In Tables
            ' Each registered table gets its own copy of the template with [TABLE] replaced by its
            ' name, so "SELECT * FROM [TABLE]" becomes "SELECT * FROM Orders" for a table named
            ' Orders.
            strSQL = SQLtemplate.Replace("[TABLE]", CurrentTable.TableName)
            If para1 <> "" Then
                strSQL &= dbS(para1)
            End If
            CurrentTable.DataAdapter = New System.Data.OleDb.OleDbDataAdapter
            CurrentTable.DataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(strSQL, DirectCast(myConnection, System.Data.OleDb.OleDbConnection))
            CurrentTable.DataAdapter.Fill(TempDS, CurrentTable.TableName)
        Next
    End Sub
    Public Sub Save(ByVal ChangedData As DataSet)
        For Each CurrentTable In Tables
            CurrentTable.CommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(CurrentTable.DataAdapter)
            properUpdate(TempDS, ChangedData, CurrentTable.TableName, m_DBsetting)
        Next
        TempDS.Merge(ChangedData)
        For Each CurrentTable In Tables
            CurrentTable.DataAdapter.Update(TempDS, CurrentTable.TableName)
        Next
    End Sub
    Public Sub Close()
        myConnection.Close()
    End Sub
End Class
