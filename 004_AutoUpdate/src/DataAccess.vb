' Shared helpers for the data classes and the rest of the program. They cover the global setup
' that date formatting reads, registry lookup, error display and logging, and running a process to
' completion. They also build SQL literals, save and load objects as XML, and write DataRow fields
' only when values change. Option Strict Off lets the update helpers compare Object values with
' strings and numbers through late binding.
Option Strict Off
Option Explicit On 

Imports System.IO
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports AutoUpdate.DataAccess

Public Module DataAccess

    ''' <summary>
    ''' A Method of "MSSQL" selects SqlClient in the data classes and quoted, day-first dates in
    ''' dbD; any other value means OleDb.
    ''' </summary>
    Public Structure DBsetupValues
        Dim Name As String
        Dim ConnectString As String
        Dim Method As String
    End Structure

    ''' <summary>
    ''' Read by dbD; the data classes take their setup as a parameter instead.
    ''' </summary>
    Public DBsetup As DBsetupValues

    Public Function getTempFolder() As String
        getTempFolder = System.IO.Path.GetTempPath()
    End Function

    ''' <summary>
    ''' Returns an empty string when the key or value is missing, and then sets ErrInfo to a
    ''' not-found message unless it already holds an exception message.
    ''' </summary>
    Function RegValue(ByVal Hive As Microsoft.Win32.RegistryHive, ByVal Key As String, ByVal ValueName As String, Optional ByRef ErrInfo As String = "") As String
        Dim regRoot As Microsoft.Win32.RegistryKey = Nothing
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing
        Dim tmpValue As String = String.Empty
        Select Case Hive
            Case Microsoft.Win32.RegistryHive.ClassesRoot : regRoot = Microsoft.Win32.Registry.ClassesRoot
            Case Microsoft.Win32.RegistryHive.CurrentConfig : regRoot = Microsoft.Win32.Registry.CurrentConfig
            Case Microsoft.Win32.RegistryHive.CurrentUser : regRoot = Microsoft.Win32.Registry.CurrentUser
            Case Microsoft.Win32.RegistryHive.DynData : regRoot = Microsoft.Win32.Registry.DynData
            Case Microsoft.Win32.RegistryHive.LocalMachine : regRoot = Microsoft.Win32.Registry.LocalMachine
            Case Microsoft.Win32.RegistryHive.PerformanceData : regRoot = Microsoft.Win32.Registry.PerformanceData
            Case Microsoft.Win32.RegistryHive.Users : regRoot = Microsoft.Win32.Registry.Users
        End Select
        Try
            regKey = regRoot.OpenSubKey(Key)
            If Not regKey Is Nothing Then
                ' The Object result converts to String implicitly; a missing value yields Nothing,
                ' which VB treats as equal to "".
                tmpValue = regKey.GetValue(ValueName)
            End If
        Catch ex As Exception
            ErrInfo = ex.Message
        Finally
            If ErrInfo = "" And tmpValue = "" Then ErrInfo = "No value found for requested registry key"
            If Not regKey Is Nothing Then regKey.Close()
        End Try
        RegValue = tmpValue
    End Function

    Public Sub LogError(ByVal strInfo As String)
        ' FileMode.Append creates error.txt in the startup folder if absent, and each entry
        ' follows a separator line stamped with the current time.
        Dim errorFile As New FileStream(Application.StartupPath & "\error.txt", FileMode.Append)
        Dim sW As New StreamWriter(errorFile)

        sW.WriteLine("--------------------------------" & Now())
        sW.Write(strInfo)
        sW.WriteLine()
        sW.Close()
        MsgBox(strInfo)
    End Sub

    Public Sub ShowError(ByVal ex As Exception, Optional ByVal strInfo As String = "")
        MsgBox(ex.Message)
    End Sub

    Public Sub ShellandWait(ByVal ProcessPath As String, Optional ByVal Arg As String = "")

        Try
            Dim myproc As New Process

            With myproc
                .StartInfo.FileName = ProcessPath
                .StartInfo.Arguments = Arg
                .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                .Start()
                ' Blocks the calling thread until the started process exits, then releases the
                ' process handle.
                .WaitForExit()
                .Close()
            End With
        Catch ex As Exception
            ShowError(ex, "Could not start process " & ProcessPath)
        End Try
    End Sub

    ''' <summary>
    ''' For example O'Brien becomes 'OBrien', so the result is a single-quoted literal with no
    ''' embedded quotes.
    ''' </summary>
    Public Function dbS(ByVal strSQL As String) As String
        '-- removes quotes
        dbS = "'" & Replace(strSQL, "'", "") & "'"
    End Function

    ''' <summary>
    ''' intDiff is in seconds, so -3600 gives one hour ago. MSSQL gets day-first text in single
    ''' quotes, and others get month-first text in # signs, so day 5 of month 3 renders as 5/3/…
    ''' versus 03/05/….
    ''' </summary>
    Public Function dbD(Optional ByVal intDiff As Integer = 0, Optional ByVal intDateonly As Boolean = False) As String
        '-- modifies current date
        Dim strFormat As String
        If intDateonly Then
            strFormat = "MM/dd/yyyy"
            If DBsetup.Method = "MSSQL" Then
                strFormat = "d/M/yyyy"
            End If
        Else
            strFormat = "MM/dd/yyyy H:mm:ss"
            If DBsetup.Method = "MSSQL" Then
                strFormat = "d/M/yyyy H:mm:ss"
            End If
        End If

        If DBsetup.Method = "MSSQL" Then
            dbD = "'" & Format(DateAdd("s", intDiff, Now()), strFormat) & "'"
        Else
            dbD = "#" & Format(DateAdd("s", intDiff, Now()), strFormat) & "#"
        End If


    End Function

    Public Function dbnonull(ByVal obj As Object) As String
        '-- returns blank for a database null
        If IsDBNull(obj) Then
            dbnonull = ""
        Else
            dbnonull = obj.ToString()
        End If
    End Function


    ''' <summary>
    ''' The serializer is built from the object's runtime type, and the target file is overwritten;
    ''' errors are shown, not thrown.
    ''' </summary>
    Public Sub SaveClass(ByVal strFilename As String, ByVal savecls As Object)
        Try
            Dim Xml_Serial As New XmlSerializer(savecls.GetType)

            Using writer As New StreamWriter(strFilename)

                ' Serialize using the StreamWriter.
                Xml_Serial.Serialize(writer, savecls)
                writer.Close()
            End Using
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' savecls must already hold an instance of the wanted type because its type picks the
    ''' serializer. On success it is replaced by the loaded object; a missing file leaves it
    ''' unchanged after the error message.
    ''' </summary>
    Public Sub LoadClass(ByVal strFilename As String, ByRef savecls As Object)
        Try
            Dim Xml_Serial As New XmlSerializer(savecls.GetType)
            Using fileIn As New FileStream(strFilename, FileMode.Open)

                ' Deserialize directly from the filestream

                savecls = Xml_Serial.Deserialize(fileIn)

                fileIn.Close()
            End Using
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Writes only when the stored value would change, and numeric text is stored as a number via
    ''' Val, so "12.5" becomes 12.5. An empty string clears a non-null field to DBNull and leaves a
    ''' null field untouched.
    ''' </summary>
    Public Sub updateField(ByRef dr As DataRow, ByVal field As String, ByVal value As Object)
        If value Is DBNull.Value Then
            dr.Item(field) = DBNull.Value
        ElseIf dr.Item(field) Is DBNull.Value And value <> "" Then
            If IsNumeric(value) Then
                value = Val(value)
            End If
            dr.Item(field) = value
        ElseIf dr.Item(field) Is DBNull.Value And value = "" Then
        ElseIf value = "" OrElse dr.Item(field) <> value Then
            If value = "" Then
                dr.Item(field) = DBNull.Value
            Else
                If IsNumeric(value) Then
                    value = Val(value)
                End If
                dr.Item(field) = value
            End If
        End If
    End Sub

    ''' <summary>
    ''' A null field stays null for False and becomes True for True; otherwise the field is written
    ''' only when it differs.
    ''' </summary>
    Public Sub updateCheck(ByRef dr As DataRow, ByVal field As String, ByVal value As Boolean)
        If dr.Item(field) Is DBNull.Value And value Then
            dr.Item(field) = value
        ElseIf dr.Item(field) Is DBNull.Value And value = False Then
        ElseIf dr.Item(field) <> value Then
            dr.Item(field) = value
        End If
    End Sub

    ''' <summary>
    ''' Non-date text is ignored, and an empty string clears the field to DBNull. A valid date
    ''' string is stored only when the field is null or differs from it.
    ''' </summary>
    Public Sub updateDate(ByRef dr As DataRow, ByVal field As String, ByVal value As String)
        If value Is DBNull.Value Then
            dr.Item(field) = DBNull.Value
        ElseIf dr.Item(field) Is DBNull.Value And value <> "" Then
            If IsDate(value) Then
                dr.Item(field) = value
            End If


        ElseIf dr.Item(field) Is DBNull.Value And value = "" Then
        ElseIf dr.Item(field) IsNot DBNull.Value And value = "" Then
            dr.Item(field) = DBNull.Value
        ElseIf IsDate(value) AndAlso dr.Item(field) <> value Then
            If value = "" Then
                dr.Item(field) = DBNull.Value
            Else
                dr.Item(field) = value
            End If
        End If
    End Sub

End Module
