' Obtains and caches a login token for a database setting. GetToken returns the token held in
' memory. Failing that, it uses one saved in the registry under "thekey" if it was issued today,
' and otherwise prompts for credentials through ReNewExpiredToken, which calls Login. On success
' Login stores the token with today's date, so later calls that day skip the prompt. m_DBvalue
' must be set before GetToken is called.
Imports System.Windows.Forms
Public Class cLoginToken
    Dim m_LoginToken As String
    Public m_DBvalue As DataAccess.DBSetting
    Public LastError As String

    Public Sub SetToken(ByVal token As String)
        m_LoginToken = token
    End Sub

    Function GetToken() As String
        ' Checked first so that the registry key name and any renewal login both have a database
        ' to use.
        If m_DBvalue.ConnectString = "" Then
            Throw New Exception("Error in cLoginToken m_DBvalue must be set")
        End If

        If m_LoginToken = "" Then
            DataAccess.MsgBox("no key", MsgBoxStyle.Information, "The Key")
            ' The stored date is compared as text with today's short date. A token saved on an
            ' earlier day, or under a different date format, forces a new login.
            If GetSetting("thekey", "Login " & m_DBvalue.Name, _
                                            "LastLogin", "") = Now.ToShortDateString Then

                m_LoginToken = GetSetting("thekey", "Login " & _
                                            m_DBvalue.Name, "Token", "")
                Return m_LoginToken
            ElseIf m_LoginToken = "" Then
                ' Throws rather than returning an empty token when the user gives up.
                If Not ReNewExpiredToken() Then
                    Throw New Exception("Login required")
                End If
                Return m_LoginToken
            End If
        End If
        Return m_LoginToken
    End Function

    Function Login(ByVal DBvalue As DataAccess.DBSetting, ByVal username As String, ByVal password As String) As Boolean
        ' Loops only to retry a connection error when the user chooses Retry. Every other path
        ' returns.
        While 1 = 1
            Try
                Dim ws As crmWS = DataAccess.GetWS(DBvalue)
                Dim logintoken As String = ws.GetToken2("YOUR_WS_KEY", GetSetting("thekey", "Install", "Install_ID", ""), username, password)
                ws = Nothing
                ' A reply starting with "$" is an error message. For example, "$Account locked"
                ' sets LastError to "Account locked".
                If logintoken.StartsWith("$") Then
                    LastError = logintoken.Replace("$", "")
                    Return False
                End If

                m_LoginToken = logintoken
                ' Saving the date with the token lets GetToken reuse it until the day changes.
                SaveSetting("thekey", "Login " & DBvalue.Name, "LastLogin", Now.ToShortDateString)
                SaveSetting("thekey", "Login " & DBvalue.Name, "Token", logintoken)
                Return True
            Catch ex As Exception
                If DataAccess.isConnectionError(ex.Message) AndAlso DataAccess.MsgBox("Unable to connect to the remote server, Please check you are conneted to the internet.", MsgBoxStyle.RetryCancel, "Login Failed") = MsgBoxResult.Retry Then
                    Continue While
                End If

                crmDBA.DataAccess.RecordToErrorTextFile(ex, DBvalue, "Error in WS GetToken")
                LastError = "Problem connecting to database, please check your internet connection and/or your firewall settings"
                Return False
            End Try
        End While

    End Function

    ''' <summary>
    ''' An empty username or password stops at once with False; InputBox also returns empty on
    ''' Cancel. A failed login shows LastError and repeats only on Retry.
    ''' </summary>
    Function ReNewExpiredToken() As Boolean
        DataAccess.MsgBox("Your session has timed-out please enter your logon details to continue", MsgBoxStyle.Information, "The Key")

        Dim username As String
        Do
            username = InputBox("Username")
            If username = "" Then
                Return False
            End If

            Dim password As String = InputBox("Password")
            If password = "" Then
                Return False
            End If


            If Login(m_DBvalue, username, password) Then
                Return True
            End If
        Loop While DataAccess.MsgBox(LastError, MsgBoxStyle.RetryCancel, "Login Failed") = MsgBoxResult.Retry
        Return False
    End Function

End Class
