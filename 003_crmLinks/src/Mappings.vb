' Translates values through lookup tables, which are either comma-separated files in the config
' folder or tables in config\mappings.mdb. The database connection is opened once in the
' constructor and kept open. Both getDS overloads catch their errors, show them through LogSupport
' and return an empty DataSet, so callers check Tables.Count. LookupValue returns "" for empty
' input, a missing file or no match.
Imports System.IO
Imports crmDBA.DataAccess
Imports System.Data.OleDb

Public Class Mappings

  ''' <summary>
  ''' If opening fails in the constructor, every later query fails and returns an empty DataSet.
  ''' </summary>
  Private dbConn As OleDbConnection
  Private m_sStartupPath As String


  Public Function getDS(ByVal strSQL As String) As DataSet
    Dim ds As New DataSet

    Try
      Dim da As IDbDataAdapter
      da = New OleDbDataAdapter()
      da.SelectCommand = New OleDbCommand(strSQL, dbConn)
      da.Fill(ds)
      da = Nothing
    Catch ex As Exception

      LogSupport("Mappings error " & ex.Message & " " & strSQL)
    End Try

    Return ds

  End Function

  ''' <summary>
  ''' OLE DB binds "?" placeholders by position, so the single value fills the one "?" whatever name
  ''' it is given.
  ''' </summary>
  Private Function getDS(ByVal strSQL As String, ByVal paramValue As String) As DataSet
    Dim ds As New DataSet

    Try
      Dim cmd As New OleDbCommand(strSQL, dbConn)
      cmd.Parameters.AddWithValue("@p1", paramValue)
      Dim da As IDbDataAdapter
      da = New OleDbDataAdapter()
      da.SelectCommand = cmd
      da.Fill(ds)
      da = Nothing
    Catch ex As Exception

      LogSupport("Mappings error " & ex.Message & " " & strSQL)
    End Try

    Return ds

  End Function

  Public Function LookupValue(ByVal table As String, ByVal inputValue As String, ByVal inputField As String, ByVal outputField As String) As String
    'has to look up value from input field of table and get output value from output field
    'if empty inputValue then return empty string
    'if table begins with file: then look up in config directory
    If inputValue = "" Then Return ""

    If table.StartsWith("file:") Then
      ' For example, table "file:codes.csv" reads startupPath\config\codes.csv.
      Dim lookupFile As String = m_sStartupPath & "\config\" & table.Substring(5)
      If IO.File.Exists(lookupFile) = False Then
        MsgBox(String.Format("{0} does not exist.", lookupFile), MsgBoxStyle.Information, "The Key")
        Return ""
      End If

      Using sr As StreamReader = IO.File.OpenText(lookupFile)
        Dim oneLine As String = Nothing
        Dim parts As String()
        oneLine = sr.ReadLine()
        While Not (oneLine Is Nothing)
          parts = oneLine.Split(New Char() {","}) 'turn line into array of strings seperated by commas
          ' inputField and outputField are zero-based column numbers held as text, and Val
          ' converts them (non-numeric text gives 0). With line "M,Male", inputField "0",
          ' outputField "1" and inputValue "M", the result is "Male". The first matching line
          ' wins, matching is exact with no trimming, and lines with too few columns are skipped.
          If parts.Length > Val(inputField) AndAlso parts.Length > Val(outputField) AndAlso parts(Val(inputField)) = inputValue Then 'inputField is an integer representing column number

            sr.Close()
            Return parts(Val(outputField)) 'outputField is an integers literal representing column number
          End If
          oneLine = sr.ReadLine()
        End While
        sr.Close()
        LogSupport("Failed to find look up value " & inputValue & " in " & table)
        Return ""
      End Using
    End If

    ' Only inputValue is passed as a parameter. Table and field names are inserted directly, so
    ' they must be valid names in the database.
    Dim strSQL As String = "SELECT " & outputField & " FROM " & table & " WHERE " & inputField & "=?"
    Dim ds As DataSet = getDS(strSQL, inputValue)
    ' When several rows match, only the first row's value is returned.
    If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
      If ds.Tables(0).Rows.Count = 0 Then
        LogSupport("No Mapping found for table=" & table & ", value=" & inputValue)
        Return ""

      End If
      Return ds.Tables(0).Rows(0).Item(outputField).ToString
    Else : Return ""
    End If

  End Function

  Public Sub New(ByVal startupPath As String)

    m_sStartupPath = startupPath
    Try
      Dim dbConnStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & m_sStartupPath & "\config\mappings.mdb"
      dbConn = New OleDbConnection(dbConnStr)
      dbConn.Open()
    Catch ex As Exception
      MsgBox("Error opening mappings file", MsgBoxStyle.Information, "The Key")
    End Try


  End Sub

  ''' <summary>
  ''' Messages are shown in a message box rather than written anywhere, so each failed lookup stops
  ''' for the user.
  ''' </summary>
  Private Sub LogSupport(ByVal message As String)
    MsgBox(message, MsgBoxStyle.Information, "The Key")
  End Sub

End Class
