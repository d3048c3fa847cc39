' Appends timestamped, tab-indented lines to a daily log file in the directory given to the
' constructor. The writer is opened on the first logLine call, and that call also writes a version
' header. It stays open, with a flush after each line, until close.
Imports System.IO
Imports System.reflection
Public Class claLogger
    Private sLogFile As String
    Private sLogFullName As String
    Private tsLogFile As TextWriter

    Public Sub logLine(ByVal sLinetoLog As String, Optional ByVal iTabLevel As Integer = 0)
        ' Static local per logger instance, so a failed open shows its message box only once and
        ' later lines are silently dropped.
        Static bLogError As Boolean = False
        ' An empty directory turns logging off completely.
        If sLogFile <> String.Empty Then
            sLogFullName = sLogFile & "\WebCapture_" & Format(Now(), "yyyyMMdd") & ".log"
            ' The writer is opened only once, so a run that passes midnight keeps writing to the
            ' first day's file.
            If tsLogFile Is Nothing Then
                Try
                    tsLogFile = New StreamWriter(sLogFullName, True)
                    ' The recursive call finds the writer already set and writes the header as the
                    ' first line.
                    logLine("Initializing GalnoRix WebCapture" & System.Environment.NewLine & FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location).ToString & System.Environment.NewLine)

                Catch ex As Exception
                    If bLogError = False Then
                        MsgBox("Error writing log file " & sLogFullName & " with error " & ex.Message)
                        bLogError = True
                    End If
                End Try
            End If
            If tsLogFile IsNot Nothing Then
                ' The tab level sets the indent. Example: level 2 prefixes two tab characters
                ' after the timestamp.
                tsLogFile.WriteLine(Format(Now(), "yyyyMMdd HH:mm:ss> ") & New String(ControlChars.Tab, iTabLevel) & sLinetoLog)
                tsLogFile.Flush()
            End If
        End If

    End Sub
    ''' <summary>
    ''' After close, the next logLine reopens the file in append mode.
    ''' </summary>
    Public Sub close()
        If tsLogFile IsNot Nothing Then

            tsLogFile.Close()
            tsLogFile = Nothing
        End If
    End Sub
    Public Sub New(ByVal LogFile As String)
        sLogFile = LogFile
    End Sub
End Class
