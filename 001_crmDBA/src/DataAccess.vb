' Module-wide helpers through which the program reads and writes its data. RunSQL, RunSQLScalar
' and GetDataSet send SQL either to a local database through DBsql or DBdata, or to the web
' service built by GetWS when Method is "WS". After a connection error they retry when the user
' chooses Retry, and after a token error they retry when LoginToken renews the token. The module
' field _DBsettings is the shared default: ShowError logs under its TempFilePath and dbDf picks
' the SQL date syntax from it. The update routines write a DataRow field only on a real change,
' and properUpdate lines up changed rows with freshly read ones before a merge.
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Linq
Imports System.Reflection
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.Xsl
Imports mblZipX

Partial Public Module DataAccess

    ''' <summary>
    ''' Holds the previous result of uniqueKey, so that two consecutive calls never return the same
    ''' key.
    ''' </summary>
    Private m_lastUniqueKey As String
    ''' <summary>
    ''' The default settings for the whole module. ShowError checks it for Nothing, but dbDf
    ''' dereferences it without a check, so it must be assigned before dbDf runs.
    ''' </summary>
    Friend _DBsettings As DBSetting
    Public Const INTERNET_ERR_MSG As String = "Problem loading database, Please check your internet connection and/or your firewall settings"
    ''' <summary>
    ''' Used by DBSetting.ConnectString and DBSetting.RemovePassword to build or remove the Jet
    ''' "Database Password" clause.
    ''' </summary>
    Public Const MDB_PASS As String = "<MDB_PASSWORD>"

    Function getTempFolder() As String
        Return System.IO.Path.GetTempPath
    End Function

    Function GetVersion() As String
        Dim version As Version = System.Reflection.Assembly.GetExecutingAssembly.GetName().Version
        Return version.Major.ToString() & "." & version.Minor.ToString()
    End Function

    Function GetFullVersion() As String
        Dim version As Version = System.Reflection.Assembly.GetExecutingAssembly.GetName().Version
        Return version.Major.ToString() & "." & version.Minor.ToString() & "." & version.Build.ToString() & "." & version.Revision.ToString()
    End Function

    ''' <summary>
    ''' strName must be the full manifest resource name. A resource that is not found gives an empty
    ''' string rather than an error.
    ''' </summary>
    Public Function GetEmbeddedString(ByVal strName As String) As String

        Dim _assembly As System.Reflection.Assembly
        Dim _textStreamReader As System.IO.StreamReader

        _assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim _stream As System.IO.Stream = _assembly.GetManifestResourceStream(strName)
        If _stream IsNot Nothing Then
            _textStreamReader = New System.IO.StreamReader(_stream)
            Using _textStreamReader
                Return _textStreamReader.ReadToEnd()
            End Using
        End If
        Return ""
    End Function


    ''' <summary>
    ''' The key is the hex of the current tick count followed by the hex of a random number from 0
    ''' to 65000. For example, Rnd() returning 0.5 adds "7EF4" (32500). The suffix is 1 to 4
    ''' characters, so key lengths vary. Randomize reseeds from the timer on every call.
    ''' </summary>
    Public Function uniqueKey() As String
        Dim sRet As String
Retry:
        sRet = Hex(Now.Ticks)
        Randomize()
        sRet = sRet & Hex(Rnd() * 65000)
        ' Only the immediately preceding key is compared. A repeat is possible only within the
        ' same tick, and that case is retried.
        If sRet = m_lastUniqueKey Then GoTo Retry
        m_lastUniqueKey = sRet
        uniqueKey = sRet
    End Function


    Public Function DBSettingGlobal() As DBSetting
        Return _DBsettings
    End Function

    ''' <summary>
    ''' Matches substrings of the exception message, case-sensitively. The hyphenated "timed-out"
    ''' form needs its own test because "timed out" does not match it.
    ''' </summary>
    Function isConnectionError(ByVal errorMessage As String) As Boolean
        If errorMessage.IndexOf("Unable to connect to the remote server") <> -1 _
            Or errorMessage.IndexOf("underlying connection was closed") <> -1 _
            Or errorMessage.IndexOf("timed out") <> -1 _
            Or errorMessage.IndexOf("The operation has timed-out") <> -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function isTokenError(ByVal errorMessage As String) As Boolean
        If errorMessage.IndexOf("Invalid token") <> -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' This is ShowError with an explicit settings object, and the SQL or other context goes into
    ''' additionalInfo. A TempFilePath of "NONE" or empty shows a message box when the session is
    ''' interactive and writes nothing. Each entry is appended after a dashed line with the current
    ''' time.
    ''' </summary>
    Public Sub RecordToErrorTextFile(ByVal ex As Exception, ByVal pDBsetup As DBSetting, Optional ByVal additionalInfo As String = "")
        If pDBsetup.TempFilePath = "NONE" Or pDBsetup.TempFilePath = "" Then
            If Environment.UserInteractive Then MsgBox(ex.ToString, MsgBoxStyle.Information, "The Key")
            Exit Sub
        End If
        Try 'To write the error information
            Dim f As New FileStream(pDBsetup.TempFilePath & "error.txt", FileMode.Append)
            Dim sw As New StreamWriter(f)
            sw.WriteLine("--------------------------------" & Now)
            sw.Write(ex.ToString)
            sw.WriteLine()
            sw.Write(additionalInfo)
            sw.WriteLine()
            sw.Close()
        Catch oexio As IOException 'Could not write to file, so try company datafile
            Try 'To write the error information
                Dim f2 As New FileStream(pDBsetup.TempFilePath & "error2.txt", FileMode.Append)
                Dim sw2 As New StreamWriter(f2)
                sw2.WriteLine("--------------------------------" & Now)
                sw2.Write(ex.ToString)
                sw2.WriteLine()
                sw2.Write(additionalInfo)
                sw2.WriteLine()
                sw2.Close()
            Catch oex As Exception
            End Try
        Catch oex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Logs through the module-wide _DBsettings. Unlike RecordToErrorTextFile, an empty
    ''' TempFilePath is not caught here, so "error.txt" is then resolved against the current
    ''' directory.
    ''' </summary>
    Public Sub ShowError(ByVal ex As Exception, Optional ByVal strInfo As String = "")
        'Display error message for user to see
        If IsNothing(_DBsettings) OrElse _DBsettings.TempFilePath = "NONE" Then
            If Environment.UserInteractive Then MsgBox(ex.ToString, MsgBoxStyle.Information, "The Key")
            Exit Sub 'If temp is not assigned or the error.txt mode is turned off
        End If
        Try 'To write the error information
            Dim f As New FileStream(_DBsettings.TempFilePath & "error.txt", FileMode.Append)
            Dim sw As New StreamWriter(f)
            sw.WriteLine("--------------------------------" & Now)
            sw.Write(ex.ToString)
            sw.WriteLine()
            sw.Write(strInfo)
            sw.WriteLine()
            sw.Close()
        Catch oexio As IOException 'Could not write to file, so try company datafile
            Try 'To write the error information
                Dim f2 As New FileStream(_DBsettings.TempFilePath & "error2.txt", FileMode.Append)
                Dim sw2 As New StreamWriter(f2)
                sw2.WriteLine("--------------------------------" & Now)
                sw2.Write(ex.ToString)
                sw2.WriteLine()
                sw2.Write(strInfo)
                sw2.WriteLine()
                sw2.Close()
            Catch oex As Exception
            End Try
        Catch oex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Shadows the VB MsgBox within this module. The bit tests add the Question icon to any style
    ''' containing OkCancel (1) or YesNo (4). RetryCancel (5) contains both bits, so it gets the
    ''' icon too. With no interactive session and no open form, nothing is shown and the result is
    ''' 0, which matches no named result. Retry loops therefore end.
    ''' </summary>
    Public Function MsgBox(ByVal prompt As String, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.Information, Optional ByVal title As String = "The Key") As MsgBoxResult
        If (buttons And MsgBoxStyle.OkCancel) Then
            buttons = buttons Or MsgBoxStyle.Question
        End If
        If (buttons And MsgBoxStyle.YesNo) Then
            buttons = buttons Or MsgBoxStyle.Question
        End If
        ' Mono reports no desktop session as interactive; a program with a window open is one.
        If Environment.UserInteractive OrElse System.Windows.Forms.Application.OpenForms.Count > 0 Then
            Return Microsoft.VisualBasic.MsgBox(prompt, buttons, title)
        Else
            Dim retval As MsgBoxResult
            Return retval
        End If
    End Function

    ''' <summary>
    ''' Walks the children from last to first, so removing one does not shift the indexes still to
    ''' visit. A child is removed when it ends up with no children and its Value is empty or
    ''' Nothing. That covers empty text nodes and childless elements, whose Value is Nothing.
    ''' </summary>
    Public Sub RemoveBlankNodes(ByRef xnode As XmlNode)
        Dim node As XmlNode
        For i As Integer = xnode.ChildNodes.Count - 1 To 0 Step -1
            node = xnode.ChildNodes(i)
            RemoveBlankNodes(node)
            RemoveBlankNodes(node)
            If node.Value = "" And Not node.HasChildNodes Then
                xnode.RemoveChild(node)
            ElseIf Not node.HasChildNodes And node.Value Is Nothing Then
                xnode.RemoveChild(node)
            End If
            RemoveBlankNodes(node)
        Next
    End Sub

    ''' <summary>
    ''' Builds a quoted SQL string literal. The text is trimmed and each single quote is doubled, so
    ''' " O'Neil " becomes 'O''Neil'. DBNull and Nothing become ''.
    ''' </summary>
    Public Function dbS(ByVal strSQL) As String
        If strSQL Is DBNull.Value Then strSQL = String.Empty
        If strSQL Is Nothing Then strSQL = String.Empty
        Return "'" & Replace(CStr(strSQL).Trim, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Trims every string field of every row that is not deleted, then accepts all changes. The
    ''' trimming therefore does not count as an edit. Any earlier pending edits are committed too,
    ''' and deleted rows are dropped.
    ''' </summary>
    Sub TrimDB(ByRef db As DataSet)
        If IsNothing(db) Then Exit Sub
        Dim dt As DataTable
        Dim dr As DataRow
        Dim dc As DataColumn
        For Each dt In db.Tables
            For Each dr In dt.Rows
                For Each dc In dt.Columns
                    If dr.RowState <> DataRowState.Deleted AndAlso dr(dc).GetType Is "string".GetType Then dr(dc) = CStr(dr(dc)).Trim
                Next
            Next
        Next
        db.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Every table must have the columns uid, Created_Date, Created_By, Last_Modified_Date and
    ''' Last_Modified_By. The audit fields are written on every row that is not deleted, so
    ''' unchanged rows also become Modified. Created_* is set only for rows in the Added state.
    ''' </summary>
    Public Sub UpdateModifedRows(ByRef ds As DataSet, ByVal UserRef As String)
        Dim dt As DataTable
        Dim dr As DataRow
        For Each dt In ds.Tables
            For Each dr In dt.Rows
                If Not dr.RowState = DataRowState.Deleted Then
                    If dbnonull(dr("uid")) = "" Then
                        dr("uid") = uniqueKey()
                    End If
                    If dr.RowState = DataRowState.Added Then
                        dr("Created_Date") = Now()
                        dr("Created_By") = UserRef
                    End If
                    dr("Last_Modified_Date") = Now()
                    dr("Last_Modified_By") = UserRef
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Commas are stripped and anything that is not numeric becomes empty, which clears the field
    ''' to DBNull. For example, "1,250" is stored as 1250. The field is written only when its value
    ''' differs, so an unchanged row stays Unchanged.
    ''' </summary>
    Public Sub updateNumeric(ByRef dr As DataRow, ByVal field As String, ByVal value As String)
        If value Is DBNull.Value Then value = ""
        value = value.Replace(",", "")
        If Not IsNumeric(value) Then value = ""
        Try
            ' Converts to Integer only to catch overflow. A value such as "3000000000" throws, is
            ' logged, and then clears the field.
            Dim i As Integer = Val(value)
        Catch ex As Exception
            ShowError(ex, "Int conversion error on field " & field)
            value = ""
        End Try
        If dr(field) Is DBNull.Value And value <> "" Then
            dr(field) = Val(value)
        ElseIf dr(field) Is DBNull.Value And value = "" Then
            Exit Sub
        ElseIf value = "" Then
            dr(field) = DBNull.Value
        ElseIf dr(field) <> Val(value) Then
            dr(field) = Val(value)
        End If
    End Sub

    ''' <summary>
    ''' An empty string is stored as DBNull, so "" and DBNull count as the same value. The field is
    ''' assigned only when the value really changes, which keeps RowState unchanged otherwise.
    ''' </summary>
    Public Sub updateString(ByRef dr As DataRow, ByVal field As String, ByVal value As Object)
        If value Is DBNull.Value Then
            If Not dr(field) Is DBNull.Value Then
                dr(field) = DBNull.Value
            End If
        Else
            If (dr(field) Is DBNull.Value And value <> "") Then
                dr(field) = value
            ElseIf dr(field) Is DBNull.Value And value = "" Then
                Exit Sub
            ElseIf dr(field) <> value Then
                If value = "" Then
                    dr(field) = DBNull.Value
                Else
                    dr(field) = value
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A null field always receives the value, so a null becomes False or True. A non-null field is
    ''' written only when it differs.
    ''' </summary>
    Public Sub updateBoolean(ByRef dr As DataRow, ByVal field As String, ByVal value As Boolean)
        If dr(field) Is DBNull.Value And value = True Then
            dr(field) = value
        ElseIf dr(field) Is DBNull.Value And value = False Then
            dr(field) = value 'We perhaps should enforce a default value of false
        ElseIf dr(field) <> value Then
            dr(field) = value
        End If
    End Sub
    ''' <summary>
    ''' Delegates to the three-argument overload first.
    ''' </summary>
    Public Sub updateBoolean(ByRef dr As DataRow, ByVal field As String, ByVal value As Boolean, ByVal AllowValueFalseInNullField As Boolean)
        updateBoolean(dr, field, value)
        If AllowValueFalseInNullField AndAlso dr(field) Is DBNull.Value And value = False Then
            dr(field) = value
        End If
    End Sub
    ''' <summary>
    ''' Accepts dates from 1 January 1900 to 1 January 2079. Those bound strings read the same in
    ''' day-first and month-first cultures. Text that is not a date, or a date outside that range
    ''' such as 1899-12-31, becomes empty and clears the field to DBNull.
    ''' </summary>
    Public Sub updateDate(ByRef dr As DataRow, ByVal field As String, ByVal value As String)
        If value Is DBNull.Value Then value = ""

        If Not IsDate(value) Then
            value = ""
        ElseIf CDate(value) < CDate("01/01/1900") Then
            value = ""
        ElseIf CDate(value) > CDate("01/01/2079") Then
            value = ""
        End If

        If value Is DBNull.Value Then
            dr(field) = DBNull.Value
        ElseIf dr(field) Is DBNull.Value And value <> "" Then
            If IsDate(value) Then dr(field) = CDate(value)
        ElseIf dr(field) Is DBNull.Value And value = "" Then
            Exit Sub
        ElseIf (Not dr(field) Is DBNull.Value) And (value = "") Then
            dr(field) = DBNull.Value
        ElseIf dr(field) <> value And IsDate(value) Then
            If value = "" Then
                dr(field) = DBNull.Value
            Else
                dr(field) = CDate(value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "MSJET" runs through DBsql and "WS" through the web service. Any other Method returns the
    ''' default False without running anything.
    ''' </summary>
    Function RunSQL(ByVal strSQL As String, ByVal pDBsetting As DBSetting) As Boolean

        If pDBsetting.Method = "MSJET" Then
            Dim db As DBsql = New DBsql
            RunSQL = db.Execute(strSQL, pDBsetting)
            db = Nothing
        ElseIf pDBsetting.Method = "WS" Then
' The loop repeats as often as the user chooses Retry after a connection error, or as long as the
' token can be renewed. Any other failure returns False without logging.
Retry:
            Try
                Dim ws As crmWS = GetWS(pDBsetting)
                RunSQL = ws.ExecSQL2(LoginToken.GetToken, strSQL)
                ws = Nothing
            Catch ex As Exception
                If DataAccess.isConnectionError(ex.Message) Then
                    If MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Connection Error") = MsgBoxResult.Retry Then
                        GoTo Retry
                    End If
                ElseIf isTokenError(ex.Message) AndAlso LoginToken.ReNewExpiredToken Then
                    GoTo Retry
                End If
                Return False
            End Try
        End If

    End Function

    ''' <summary>
    ''' Starts as False, and that is also the result for any other Method and for a failed web call.
    ''' A real scalar result of False cannot be told apart from failure.
    ''' </summary>
    Function RunSQLScalar(ByVal strSQL As String, ByVal pDBsetting As DBSetting) As Object
        RunSQLScalar = False
        If pDBsetting.Method = "MSJET" Then
            Dim db As DBsql = New DBsql
            RunSQLScalar = db.ExecuteScaler(strSQL, pDBsetting)
            db = Nothing
        ElseIf pDBsetting.Method = "WS" Then
Retry:
            Try
                Dim ws As crmWS = GetWS(pDBsetting)
                RunSQLScalar = ws.ExecSQL2Scalar(LoginToken.GetToken, strSQL)
                ws = Nothing
            Catch ex As Exception
                If isConnectionError(ex.Message) Then
                    If MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Connection Error") = MsgBoxResult.Retry Then
                        GoTo Retry
                    End If
                ElseIf DataAccess.isTokenError(ex.Message) Then
                    If LoginToken.ReNewExpiredToken Then GoTo Retry
                End If
                RunSQLScalar = False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Runs a SELECT and returns its result as Tables(0). "WS" asks the web service (getDataSetWS2)
    ''' with the retries of RunSQL; the other methods read through DBdata. On failure the result is
    ''' Nothing and errMessage says why.
    ''' </summary>
    Function GetDataSet(ByVal strSQL As String, ByVal pDBsetting As DBSetting, Optional ByRef errMessage As String = "") As DataSet
        If pDBsetting.Method = "WS" Then
Retry:
            Try
                Dim ws As crmWS = GetWS(pDBsetting)
                GetDataSet = ws.getDataSetWS2(LoginToken.GetToken, strSQL)
                ws = Nothing
            Catch ex As Exception
                If isConnectionError(ex.Message) Then
                    If MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Connection Error") = MsgBoxResult.Retry Then
                        GoTo Retry
                    End If
                ElseIf isTokenError(ex.Message) AndAlso LoginToken.ReNewExpiredToken Then
                    GoTo Retry
                End If
                ' The error text goes back through errMessage, and the SQL is logged as additional
                ' info.
                errMessage = ex.Message
                RecordToErrorTextFile(ex, pDBsetting, strSQL)
                Return Nothing
            End Try
        Else
            ' The DBdata constructor runs the query. A Nothing table means the read failed, and no
            ' exception reaches this point.
            Dim db As New DBdata(strSQL, pDBsetting)
            If db.table Is Nothing Then
                errMessage = "Error reading data: " & strSQL
                Return Nothing
            End If
            Return db.ds
        End If
    End Function

    ''' <summary>
    ''' Lines up the rows of changes.Tables(table) with the rows just read into target, by UID, so
    ''' that target.Merge(changes) leaves each row in the state its adapter must write. A new or
    ''' changed row whose UID is stored becomes a change of the stored values; a changed row that is
    ''' no longer stored becomes new; a deletion of a row that is no longer stored is dropped. A
    ''' table missing from either set, or without a UID column, is left as it is.
    ''' </summary>
    Public Sub properUpdate(ByRef target As DataSet, ByRef changes As DataSet, ByVal table As String, ByVal pDBsetting As DBSetting)
        If target Is Nothing OrElse changes Is Nothing Then Exit Sub
        If Not target.Tables.Contains(table) OrElse Not changes.Tables.Contains(table) Then Exit Sub
        Dim stored As DataTable = target.Tables(table)
        Dim changed As DataTable = changes.Tables(table)
        If Not stored.Columns.Contains("UID") OrElse Not changed.Columns.Contains("UID") Then Exit Sub

        ' Select returns an array rather than a live view, so rows can change state, or be
        ' detached by AcceptChanges, while the loop runs. The DataViewRowState flags pick added
        ' rows, modified rows and deleted rows.
        For Each dr As DataRow In changed.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted)
            Dim isDeleted As Boolean = (dr.RowState = DataRowState.Deleted)
            ' A deleted row only has its Original version readable, so its UID is read from that
            ' version.
            Dim uid As String = dbnonull(dr("UID", If(isDeleted, DataRowVersion.Original, DataRowVersion.Current)))
            ' dbS quotes the UID and escapes any single quotes in it before it goes into the
            ' filter expression.
            Dim found() As DataRow = stored.Select("[UID] = " & dbS(uid))
            If found.Length = 0 Then
                ' Nothing stored to delete or to change: a deletion goes, a change is inserted.
                dr.AcceptChanges()
                If Not isDeleted Then dr.SetAdded()
            ElseIf isDeleted Then
                ' The deletion is undone first, so the row can take the stored values. After
                ' AcceptChanges those values become Original, and Delete then marks the row with
                ' them.
                dr.RejectChanges()
                CopyRowValues(found(0), dr)
                dr.AcceptChanges()
                dr.Delete()
            Else
                ' The stored values become the original ones, the values to save the current ones.
                Dim current() As Object = dr.ItemArray
                CopyRowValues(found(0), dr)
                dr.AcceptChanges()
                dr.ItemArray = current
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies columns by name, leaving out target columns that are read-only or missing from the
    ''' source. Those target columns keep their values.
    ''' </summary>
    Private Sub CopyRowValues(ByVal source As DataRow, ByVal target As DataRow)
        For Each dc As DataColumn In target.Table.Columns
            If source.Table.Columns.Contains(dc.ColumnName) AndAlso Not dc.ReadOnly Then
                target(dc) = source(dc.ColumnName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only "MSJET" runs the procedure. Any other Method returns False.
    ''' </summary>
    Function RunSQLSP(ByVal SPName As String, ByVal pDBsetting As DBSetting, ByVal ParameterList As Collections.Hashtable) As Boolean

        If pDBsetting.Method = "MSJET" Then
            Dim db As DBsql = New DBsql
            RunSQLSP = db.ExecuteStoredProcedure(SPName, pDBsetting, ParameterList)
            db = Nothing
        End If
    End Function

    ''' <summary>
    ''' For "WS", ConnectString holds the service base address, and "crmWS.asmx" is appended
    ''' directly. The base must therefore end with "/". Timeout is in milliseconds, so 500000 means
    ''' 500 seconds.
    ''' </summary>
    Function GetWS(ByVal pDBsetting As DBSetting) As crmWS
        GetWS = New crmWS
        GetWS.Url = pDBsetting.ConnectString & "crmWS.asmx"
        GetWS.Timeout = 500000 '500 seconds
        Proxy.SetWebService(GetWS)
    End Function

    ''' <summary>
    ''' Only an "MSJET" setting is opened and closed. Every other Method reports "Passed" without
    ''' trying a connection.
    ''' </summary>
    Function TestDBConnection(ByVal pDBsetting As DBSetting) As String
        If pDBsetting.Method = "MSJET" Then
            Try
                Dim thisConnection As System.Data.oledb.OleDbconnection = New  _
                    System.Data.oledb.OleDbConnection(pDBsetting.ConnectString)
                thisConnection.Open()
                thisConnection.Close()
            Catch ex As Exception
                Return "Failed :" & ex.Message
            End Try
        End If
        Return "Passed"
    End Function

    ''' <summary>
    ''' The backslashes make "/" and ":" literal, so the current culture cannot change the
    ''' separators. For month 3, day 5, 14:07:09, SQL Server and the web service get
    ''' CONVERT(datetime, '03/05/yyyy 14:07:09',101). Style 101 reads that as month-first. Jet gets
    ''' #03/05/yyyy 14:07:09#.
    ''' </summary>
    Function dbDf(ByVal datvalue As Date, Optional ByVal intDateonly As Boolean = False) As String
        Dim strDF As String
        If intDateonly Then
            strDF = "MM\/dd\/yyyy"
        Else
            strDF = "MM\/dd\/yyyy H\:mm\:ss"
        End If

        If _DBsettings.ConnectString.LastIndexOf("SQLOLEDB") > 0 Or _DBsettings.IsOnlineDB Then
            Return "CONVERT(datetime, '" & Format(datvalue, strDF) & "',101)"
        Else
            Return "#" & Format(datvalue, strDF) & "#"
        End If
    End Function
    ''' <summary>
    ''' Builds a whole-day range on ColumnName, from 00:00:00 to 23:59:59 of datvalue's date, with a
    ''' leading space so it can be appended to a WHERE clause. The syntax rule is the same as in the
    ''' other overload.
    ''' </summary>
    Function dbDf(ByVal ColumnName As String, ByVal datvalue As Date) As String
        Dim strDF As String = "MM\/dd\/yyyy"

        If _DBsettings.ConnectString.LastIndexOf("SQLOLEDB") > 0 Or _DBsettings.IsOnlineDB Then
            Return Space(1) & ColumnName & " BETWEEN CONVERT(datetime, '" & Format(datvalue, strDF) & " 00:00:00',101) AND CONVERT(datetime, '" & Format(datvalue, strDF) & " 23:59:59',101)"
        Else
            Return Space(1) & ColumnName & " BETWEEN #" & Format(datvalue, strDF) & " 00:00:00# AND #" & Format(datvalue, strDF) & " 23:59:59#"
        End If
    End Function

    ''' <summary>
    ''' Only DBNull maps to an empty string. Every other value goes through ToString.
    ''' </summary>
    Function dbnonull(ByVal obj As Object) As String
        If IsDBNull(obj) Then Return "" Else Return obj.ToString
    End Function

    ''' <summary>
    ''' Uses the runtime type of savecls and overwrites strFilename. Failures go to ShowError and
    ''' return False.
    ''' </summary>
    Public Function SaveClass(ByVal strFilename As String, ByVal savecls As Object) As Boolean
        Try
            Dim xser As New XmlSerializer(savecls.GetType)
            Using sw As New StreamWriter(strFilename)
                xser.Serialize(sw, savecls)
            End Using
            SaveClass = True
        Catch ex As Exception
            ShowError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the assembly's folder without a trailing backslash.
    ''' </summary>
    Function GetPathOfExecutingDLL() As String
        Return System.Reflection.Assembly.GetExecutingAssembly().Location.Substring(0, System.Reflection.Assembly.GetExecutingAssembly().Location.LastIndexOf("\"))
    End Function

    ''' <summary>
    ''' Serializes by the declared type T rather than the runtime type, unlike the object overload.
    ''' Failures are logged and not reported to the caller.
    ''' </summary>
    Public Sub SaveClass(Of T)(ByVal FileName As String, ByVal ObjectToSave As T)
        Try
            Dim objSerializer As New XmlSerializer(GetType(T))
            Using objStreamWriter As New StreamWriter(FileName)
                objSerializer.Serialize(objStreamWriter, ObjectToSave)
            End Using
        Catch ex As Exception
            ShowError(New ApplicationException( _
                "Unable to Serialize/Save the class [" & ObjectToSave.ToString() & _
                "] to the file [" & FileName & "]", ex))
        End Try
    End Sub

    ''' <summary>
    ''' StreamWriter writes UTF-8 here, so decoding the buffer as UTF-8 gives back the XML text.
    ''' Closing the writer first flushes it. The MemoryStream can still give its bytes after it is
    ''' closed.
    ''' </summary>
    Function SaveClass(ByVal savecls As Object) As String
        Try
            Dim xser As New XmlSerializer(savecls.GetType())
            Dim ms As New MemoryStream
            Dim tw As New StreamWriter(ms)
            xser.Serialize(tw, savecls)
            tw.Close()
            Return Encoding.UTF8.GetString(ms.ToArray)
        Catch ex As Exception
            ShowError(New ApplicationException("Unable to Serialize/Save the class [" & savecls.ToString() & "] to a string", ex))
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Obj is replaced only when deserialization succeeds. On failure it keeps its old value and
    ''' the result is False.
    ''' </summary>
    Function LoadClass(Of T)(ByVal strFilename As String, ByRef Obj As T) As Boolean
        Try
            Dim serialzer As XmlSerializer = New XmlSerializer(GetType(T))
            Using stream As New FileStream(strFilename, FileMode.Open, FileAccess.Read)
                Obj = CType(serialzer.Deserialize(stream), T)
                Return True
            End Using
        Catch ex As Exception
            ShowError(New ApplicationException("Unable to Deserialize/Load [" & Convert.ToString(Obj) & "] to the file [" & strFilename & "]", ex))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' savecls must already hold an instance, because its runtime type picks the serializer. On
    ''' success it is replaced by the loaded object.
    ''' </summary>
    Function LoadClass(ByVal strFilename As String, ByRef savecls As Object) As Boolean
        Try
            Dim xser As New XmlSerializer(savecls.GetType)
            Using fs As New FileStream(strFilename, FileMode.Open, FileAccess.Read)
                savecls = xser.Deserialize(fs)
            End Using
            Return True
        Catch ex As Exception
            ShowError(New ApplicationException("Unable to Deserialize/Load [" & savecls.ToString & "] to the file [" & strFilename & "]", ex))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Decodes the string as UTF-8 into a stream and deserializes it into the runtime type of
    ''' savecls, as LoadClass does.
    ''' </summary>
    Function LoadClassFromXML(ByVal xmlData As String, ByRef savecls As Object) As Boolean
        Try
            Dim sw As New MemoryStream
            Dim data As Byte() = Encoding.UTF8.GetBytes(xmlData)
            sw.Write(data, 0, data.Length)
            sw.Position = 0
            Dim xser As New XmlSerializer(savecls.GetType)
            savecls = xser.Deserialize(sw)
            sw.Close()
            Return True
        Catch ex As Exception
            ShowError(New ApplicationException("Unable to Deserialize/Load the class [" & savecls.ToString & "] from the XML string [" & xmlData & "]", ex))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A read failure and an empty file both return an empty string. Only ErrInfo tells them apart.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
        Dim FILE_NAME As String
        Dim strContent As String = String.Empty

        Try
            FILE_NAME = FullPath
            Using objReader As New StreamReader(FILE_NAME)
                strContent = objReader.ReadToEnd()
            End Using
        Catch ex As Exception
            ErrInfo = ex.Message
        End Try

        Return strContent

    End Function

    ''' <summary>
    ''' Overwrites FullPath with strData, and returns True only when the write completes.
    ''' </summary>
    Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Try
            Using objWriter As New System.IO.StreamWriter(FullPath)
                objWriter.Write(strData)
            End Using
            bAns = True
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try
        Return bAns
    End Function

    ''' <summary>
    ''' The table becomes part of a new DataSet, so it must not already belong to another one.
    ''' ImportRow appends copies of the rows to that same table, keeping each row's state. The
    ''' caller's table is therefore filled as well.
    ''' </summary>
    Public Function ConvertToDataset(ByVal rows() As DataRow, ByVal table As DataTable) As DataSet
        'Takes a array of rows and converts them into a DataTable (SubSet)
        Dim ds As New DataSet
        'Create a structure that holds fields
        ds.Tables.Add(table)
        If rows.Length > 0 Then
            ' Loop through the rows needed to create results Row
            ' as each group of rows is returned.
            Dim row As DataRow
            For Each row In rows
                ds.Tables(0).ImportRow(row)
            Next
        End If
        Return ds
    End Function

    ''' <summary>
    ''' Blocks the calling thread until the started process exits. Start failures are logged, not
    ''' thrown.
    ''' </summary>
    Public Sub ShellandWait(ByVal ProcessPath As String, Optional ByVal Arg As String = "")
        Try
            Dim p As Process
            p = New Process()
            p.StartInfo.FileName = ProcessPath
            p.StartInfo.Arguments = Arg
            p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            p.Start()
            p.WaitForExit()
            p.Close()
        Catch ex As Exception
            ShowError(ex, "Could not start process " & ProcessPath)
        End Try
    End Sub

    Public Sub ShellandWait(ByVal psi As ProcessStartInfo)
        Try
            Dim p As Process
            p = New Process()
            p.StartInfo = psi
            p.Start()
            p.WaitForExit()
            p.Close()
        Catch ex As Exception
            ShowError(ex, "Could not start process " & psi.FileName)
        End Try
    End Sub

    Friend Function MsgBoxFileOpen(ByVal description As String) As MsgBoxResult
        Return MsgBox("Document " & description & " is currently open" & vbNewLine _
        & "Please close the file and then select Retry", MsgBoxStyle.RetryCancel, "Save Document")
    End Function

    ''' <summary>
    ''' Returns the distinct string values of Field among rows that match filter, in the sort order.
    ''' By default the sort is on Field itself. A DBNull value is collected as an empty string.
    ''' </summary>
    Public Function GetRowGroup(ByVal dt As DataTable, ByVal Field As String, ByVal filter As String, Optional ByVal sort As String = "") As List(Of String)
        Dim GroupList As New List(Of String)
        If Not dt Is Nothing Then
            If sort = "" Then sort = Field
            Dim dr As DataRow
            For Each dr In dt.Select(filter, sort)
                Try
                    If Not GroupList.Contains(dr(Field).ToString) Then
                        GroupList.Add(dr(Field).ToString)
                    End If
                Catch ex As Exception
                    ShowError(ex)
                End Try
            Next
        End If

        Return GroupList

    End Function

    ''' <summary>
    ''' Reads the whole file into one array and returns Nothing on failure. The log entry carries
    ''' the method names of the current call stack, and the Finally block closes the file on both
    ''' paths.
    ''' </summary>
    Public Function ReadFile(ByVal FilePath As String) As Byte()
        Dim InFile As FileStream = Nothing
        Try
            InFile = File.Open(FilePath, FileMode.Open, FileAccess.Read)
            Dim length As Long = InFile.Length
            Dim Buffer(length - 1) As Byte
            InFile.Read(Buffer, 0, length)
            Return Buffer
        Catch ex As Exception
            Dim s As String
            Dim st As New StackTrace(True)
            s = String.Empty
            For Each sf As StackFrame In st.GetFrames
                s = s & sf.GetMethod.Name & vbNewLine
            Next
            ShowError(ex, "Error reading file " & FilePath & vbNewLine & s)
            Return Nothing
        Finally
            If Not InFile Is Nothing Then InFile.Close()
        End Try
    End Function

    ''' <summary>
    ''' FileMode.Create replaces any existing file, and an empty array gives an empty file. Closing
    ''' again in Finally does nothing once the stream is closed.
    ''' </summary>
    Public Function SaveFile(ByVal Name As String, ByVal Content As Byte()) As Boolean
        Dim OutFile As FileStream = Nothing
        If Content Is Nothing Then
            ShowError(New Exception("No data passed to crmdba.savefile"), "Error saving file " & Name)
            Return False
        End If
        Try
            OutFile = File.Open(Name, FileMode.Create, FileAccess.Write)
            Dim length As Long = Content.Length
            OutFile.Write(Content, 0, length)
            OutFile.Flush()
            OutFile.Close()
            Return True
        Catch ex As Exception
            ShowError(ex, "Error saving file " & Name)
            Return False
        Finally
            If Not OutFile Is Nothing Then OutFile.Close()
        End Try
    End Function


    ''' <summary>
    ''' Given and XSLT file path or URL (styleSheetFile) and a valid XML file 
    ''' path (xmlDataFile), run the transformation and save the result to 
    ''' outputFile. Returns True if successful, False otherwise.
    ''' </summary>    
    Function TransformXML(ByVal styleSheetFile As String, _
            ByVal xmlDatafile As String, ByVal outputFile As String) As Boolean


        ' Create a transform object.
        Dim transform As New System.Xml.Xsl.XslCompiledTransform

        ' Create and initialize a XsltSettings object, with document() enabled.
        Dim set_ As New XsltSettings
        ' document() lets the stylesheet load other XML files. Load and Transform have no Try, so
        ' their exceptions reach the caller, and True only means no exception was thrown.
        set_.EnableDocumentFunction = True
        ' Load the Xslt stylesheet with the document function enabled.
        transform.Load(styleSheetFile, set_, Nothing)

        ' Transform the xml file and save the result to outputFile.
        transform.Transform(xmlDatafile, outputFile)
        Return True
    End Function

    ''' <summary>
    ''' Only shows a message box. Nothing is written to error.txt.
    ''' </summary>
    Public Sub LogError(ByVal strInfo As String)
        MsgBox(strInfo, MsgBoxStyle.Information, "The Key")
    End Sub

#Region "Registry"

    ''' <summary>
    ''' The hive enum is mapped to its base key, and the subkey is opened read-only. When the value
    ''' is missing or empty, the result is an empty string and ErrInfo says no value was found. An
    ''' exception's message goes into ErrInfo instead.
    ''' </summary>
    Public Function RegValue(ByVal Hive As Microsoft.Win32.RegistryHive, ByVal Key As String, ByVal ValueName As String, Optional ByRef ErrInfo As String = "") As String
        Dim objBaseKey As RegistryKey = Nothing
        Dim objSubKey As RegistryKey = Nothing
        Dim retVal As String = String.Empty

        Select Case Hive
            Case RegistryHive.ClassesRoot
                objBaseKey = Registry.ClassesRoot
            Case RegistryHive.CurrentConfig
                objBaseKey = Registry.CurrentConfig
            Case RegistryHive.CurrentUser
                objBaseKey = Registry.CurrentUser
            Case RegistryHive.DynData
                objBaseKey = Registry.DynData
            Case RegistryHive.LocalMachine
                objBaseKey = Registry.LocalMachine
            Case RegistryHive.PerformanceData
                objBaseKey = Registry.PerformanceData
            Case RegistryHive.Users
                objBaseKey = Registry.Users
        End Select

        Try
            objSubKey = objBaseKey.OpenSubKey(Key)
            If Not objSubKey Is Nothing Then
                retVal = CType(objSubKey.GetValue(ValueName), String)
            End If
        Catch ex As Exception
            ErrInfo = ex.Message
        Finally
            If Not objSubKey Is Nothing Then objSubKey.Close()
            If ErrInfo = "" And retVal = "" Then ErrInfo = "No value found for requested registry key"
        End Try

        Return retVal

    End Function

#End Region

#Region "SQL utilities"
    ''' <summary>
    ''' Returns the command text with each parameter name replaced by its value as a SQL literal.
    ''' Strings have their quotes doubled, so O'Neil becomes 'O''Neil'. Bit becomes 1 or 0, and
    ''' dates become 'dd MMM yyyy' text. StringBuilder.Replace also changes matches inside literals.
    ''' </summary>
    Public Function SqlCommandTextWithValues( _
        ByVal cmd As SqlClient.SqlCommand) As String

        Dim sb As New StringBuilder(cmd.CommandText)

        ' Longest names first, so @ID is not replaced inside @IDX.
        For Each param As SqlClient.SqlParameter In cmd.Parameters.Cast(Of SqlClient.SqlParameter).OrderByDescending(Function(p) p.ParameterName.Length)
            Select Case param.SqlDbType

                Case SqlDbType.Char, SqlDbType.NChar, SqlDbType.NVarChar, SqlDbType.VarChar
                    If IsDBNull(param.Value) Then
                        sb.Replace(param.ParameterName, "null")
                    Else
                        sb.Replace(param.ParameterName, _
                            "'" & Replace(CStr(param.Value), "'", "''") & "'")
                    End If

                Case SqlDbType.BigInt, SqlDbType.Decimal, SqlDbType.Float, SqlDbType.Int, SqlDbType.Money, SqlDbType.Real, SqlDbType.SmallInt, SqlDbType.SmallMoney, SqlDbType.TinyInt
                    If IsDBNull(param.Value) Then
                        sb.Replace(param.ParameterName, "null")
                    Else
                        sb.Replace(param.ParameterName, CStr(param.Value))
                    End If


                Case SqlDbType.Bit
                    If IsDBNull(param.Value) Then
                        sb.Replace(param.ParameterName, "null")
                    Else
                        sb.Replace(param.ParameterName, CStr(IIf(CBool(param.Value), "1", "0")))
                    End If

                Case SqlDbType.DateTime
                    If param.Value Is Nothing OrElse IsDBNull(param.Value) Then
                        sb.Replace(param.ParameterName, "null")
                    Else
                        sb.Replace(param.ParameterName, "'" & CDate(param.Value).ToString("dd MMM yyyy HH:mm:ss") & "'")
                    End If

                Case SqlDbType.Date
                    If IsDBNull(param.Value) Then
                        sb.Replace(param.ParameterName, "null")
                    Else
                        sb.Replace(param.ParameterName, "'" & CDate(param.Value).ToString("dd MMM yyyy") & "'")
                    End If

                ' Any other SqlDbType throws, so a command using one cannot be rendered.
                Case Else
                    Throw New Exception(String.Format("Parameter Type {0} not handled in SqlCommandTextWithValues", param.SqlDbType.ToString))
            End Select
        Next

        Return sb.ToString()
    End Function

#End Region

    Public Function GetNextValueFromStringArray(ByVal array As String(), ByVal value As String) As String
        Return GetNextValueFromStringArray(array, value, False)
    End Function

    ''' <summary>
    ''' Returns the element after the first exact, case-sensitive match, so {"a","b","c"} with "a"
    ''' gives "b". When the value is missing, the result is an empty string, or an exception when
    ''' throwError is set.
    ''' </summary>
    Public Function GetNextValueFromStringArray(ByVal array As String(), ByVal value As String, ByVal throwError As Boolean) As String
        'Given an array, return the value in the next position
        Dim index As Integer = System.Array.IndexOf(array, value)
        If Not index.Equals(-1) Then
            Return array(index + 1)
        Else
            If throwError Then
                Throw New Exception(value & " was not found in array ")
            Else
                Return ""
            End If
        End If
    End Function

    ''' <summary>
    ''' Items are not trimmed, so "a; b" with "a" gives " b".
    ''' </summary>
    Public Function GetNextValueFromSemicolonSeperatedList(ByVal SemicolonSeperatedList As String, ByVal value As String) As String
        Return GetNextValueFromStringArray(SemicolonSeperatedList.Split(CType(";", Char)), value)
    End Function

    Public Function GetNextValueFromSemicolonSeperatedList(ByVal SemicolonSeperatedList As String, ByVal value As String, ByVal throwError As Boolean) As String
        Return GetNextValueFromStringArray(SemicolonSeperatedList.Split(CType(";", Char)), value, throwError)
    End Function

    ''' <summary>
    ''' As with the semicolon version, items are not trimmed, so "x, y" with "x" gives " y".
    ''' </summary>
    Public Function GetNextValueFromCommaSeperatedList(ByVal CommaSeperatedList As String, ByVal value As String) As String
        Return GetNextValueFromStringArray(CommaSeperatedList.Split(CType(",", Char)), value)
    End Function

    Public Function GetNextValueFromCommaSeperatedList(ByVal CommaSeperatedList As String, ByVal value As String, ByVal throwError As Boolean) As String
        Return GetNextValueFromStringArray(CommaSeperatedList.Split(CType(",", Char)), value, throwError)
    End Function

    ''' <summary>
    ''' SqlDataSourceEnumerator queries the network for servers. Only the first column, ServerName,
    ''' is taken, so a named instance is listed without its instance name.
    ''' </summary>
    Public Function GetSQLServerNames() As String()
        'Find the local SQL Servers
        Dim sqlSources As System.Data.Sql.SqlDataSourceEnumerator = System.Data.Sql.SqlDataSourceEnumerator.Instance
        Dim tb As DataTable = sqlSources.GetDataSources

        Dim SQLServers(tb.Rows.Count - 1) As String

        For i As Integer = 0 To tb.Rows.Count - 1
            SQLServers(i) = tb.Rows(i)(0)
        Next

        Return SQLServers
    End Function

    ''' <summary>
    ''' The server name and credentials are put into the connection string exactly as given.
    ''' </summary>
    Public Function GetSQLServerDatabases(ByVal serverName As String, ByVal userId As String, ByVal password As String) As String()
        Return GetSQLServerDatabases("Data Source=" & serverName & ";uid=" & userId & ";pwd=" & password)
    End Function

    Public Function GetSQLServerDatabases(ByVal serverName As String, ByVal intergratedSecurity As Boolean) As String()
        ' Boolean.ToString gives "True" or "False", which the connection string accepts for
        ' Integrated Security.
        Return GetSQLServerDatabases("Data Source=" & serverName & ";Integrated Security=" & intergratedSecurity.ToString)
    End Function

    ''' <summary>
    ''' Lists databases through the sp_databases procedure. If the connection or query fails, reader
    ''' stays Nothing and the result is an empty array. CloseConnection makes reader.Close also
    ''' close the connection.
    ''' </summary>
    Public Function GetSQLServerDatabases(ByVal connectionString As String) As String()
        Dim connection As New SqlClient.SqlConnection(connectionString)
        'Find databases on a SQL Server
        Dim cmd As New SqlClient.SqlCommand()
        cmd.Connection = connection
        cmd.CommandType = System.Data.CommandType.StoredProcedure
        cmd.CommandText = "sp_databases"

        Dim reader As SqlClient.SqlDataReader = Nothing
        Dim dbs As New ArrayList
        Try
            connection.Open()
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            connection.Close()
        End Try

        If Not reader Is Nothing Then
            While reader.Read()
                dbs.Add(reader.GetString(0))
            End While
            reader.Close()
        End If
        ' With no names found, the upper bound is -1, which gives an empty array.
        Dim retVal(dbs.Count - 1) As String
        dbs.CopyTo(retVal)

        Return retVal

    End Function

    ''' <summary>
    ''' Only 1, 21 and 31 get "st", only 2 and 22 get "nd", and only 3 and 23 get "rd". So 11, 12
    ''' and 13 fall through to "th".
    ''' </summary>
    Public Function GetDaySuffix(ByVal day As Integer) As String
        Dim Suffix As String = Nothing
        Select Case day
            Case 1, 21, 31
                Suffix = "st"
            Case 2, 22
                Suffix = "nd"
            Case 3, 23
                Suffix = "rd"
            Case Else
                Suffix = "th"
        End Select
        Return Suffix
    End Function

End Module
