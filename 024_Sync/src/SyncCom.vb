' Compares the rows of a local table, read through an OLE DB connection string, with the first
' table of a supplied DataSet, matching rows by uid. CleanSysTables deletes local rows whose uid
' is absent from that DataSet. CheckAndReturn instead uses AddRow to gather full local rows that
' are newer than their DataSet match, or absent from it and created after the last sync, into a
' new DataSet.
Option Explicit On 


Imports crmDBa.DataAccess
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.DateInterval
Imports Microsoft.VisualBasic.Strings

Module SyncCom
    
    ''' <summary>
    ''' Only rows whose uid, Last_Modified_Date and Created_Date are all non-null are examined, so a
    ''' row with any of them null is never deleted; each missing uid is deleted by its own command.
    ''' </summary>
    Sub CleanSysTables(ByVal CheckDataSet As DataSet, ByVal tablename As String, ByVal UserRef As String, ByVal ConnectString As String, ByVal LastSyncDate As Date)

        Dim _myconn As New OleDbConnection(ConnectString)

        _myconn.Open()

        Dim syncreader As New crmDBA.DBreader("select [uid],[Last_Modified_Date],[Created_Date] from " & tablename & _
            " WHERE uid is not null AND Last_Modified_Date is not null AND Created_Date is not null", ConnectString)

        If Not syncreader.data Is Nothing Then
            While syncreader.data.Read
                Dim r As DataRow() = _
                    CheckDataSet.Tables(0).Select("uid = " & dbS(syncreader.field("uid")).Trim)
                If r.Length = 0 Then
                    Dim cmd As New OleDbCommand("delete * from " & tablename & " where UID = " & _
                        dbS(syncreader.field("uid")))
                    cmd.Connection = _myconn
                    'this row is in the system but not on the server.. delete it
                    If cmd.ExecuteNonQuery = 0 Then
                    End If
                End If
            End While
        End If


        _myconn.Close()
        _myconn = Nothing

    End Sub


    ''' <summary>
    ''' The returned DataSet has no tables when no row qualifies, because AddRow creates its table
    ''' on the first match.
    ''' </summary>
    Function CheckAndReturn(ByVal CheckDataSet As DataSet, ByVal tablename As String, ByVal UserRef As String, ByVal ConnectString As String, ByVal LastSyncDate As Date) As DataSet

        Dim TempDataSet As New DataSet

        Dim _myconn As New OleDbConnection(ConnectString)

        _myconn.Open()

        Dim syncreader As New crmDBA.DBreader("select [uid],[Last_Modified_Date],[Created_Date] from " & tablename & _
            " WHERE uid is not null AND Last_Modified_Date is not null AND Created_Date is not null", ConnectString)

        If syncreader.data Is Nothing Then
        Else
            While syncreader.data.Read
                Dim r As DataRow() = _
                    CheckDataSet.Tables(0).Select("uid = " & dbS(syncreader.field("uid")).Trim)
                If r.Length = 0 Then
                    'the server doesnt have it, is the created date > the lastsync 
                    'date then add it to the working set otherwise we assume that
                    'the users has a new record that hasnt been sent to the server yet

                    If syncreader.field("Created_Date") > LastSyncDate Then
                        AddRow(TempDataSet, syncreader.field("uid"), tablename, _myconn)
                    End If
                Else
                    ' Both dates are formatted to minutes and parsed back, so seconds are ignored:
                    ' 10:15:59 in the DataSet and 10:15:02 locally compare equal, and the row is
                    ' not added. Only a strictly later local date adds it.
                    If CDate(Strings.Format(r(0).Item("Last_Modified_Date"), _
                        "dd/MM/yyy HH:mm")) < _
                        CDate(Strings.Format(syncreader.field("Last_Modified_Date"), "dd/MM/yyy HH:mm")) Then
                        AddRow(TempDataSet, syncreader.field("uid"), tablename, _myconn)
                    End If
                End If
            End While
        End If


        _myconn.Close()
        _myconn = Nothing

        Return TempDataSet

    End Function

    ''' <summary>
    ''' Loads all columns for the given UID and imports the first matching row; the first call
    ''' clones the schema, so every imported row shares one table. The UID comes from the same table
    ''' just read, so a row is expected.
    ''' </summary>
    Private Function AddRow(ByRef tempRows As DataSet, _
            ByVal UID As String, ByVal tablename As String, ByRef myConnection As OleDbConnection) As Boolean

        Dim cmd As New OleDbCommand
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        da.SelectCommand = New OleDbCommand( _
            "select * from [" & tablename & "] where [UID] =" & dbS(UID), myConnection)
        da.Fill(ds, tablename)
        If tempRows.Tables.Count = 0 Then
            tempRows.Tables.Add(ds.Tables(0).Clone)
        End If
        tempRows.Tables(0).ImportRow(ds.Tables(0).Rows(0))

    End Function

End Module
