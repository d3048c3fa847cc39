' Checks a username and password against the in-memory Users table and records a LoginStatus and a
' user-facing message. The constructors run Initialize first, which loads the maximum attempt
' count. SetUser then finds the row and hands it to _ValidateLogon, which tests the account in a
' fixed order. Each outcome that changes the attempt counter or lock state is written to the
' database using the shared UPDATE builders. The message helpers turn the attempt counter into
' text.
Imports System.Text

Public NotInheritable Class LoginUser

    Private _SystemData As SystemData
    Private _maxLoginAttempts As Integer
    Private _Status As LoginStatus
    Private _message As String
    Private Const LoginAccountDisabled As String = "Your account is Disabled. Please contact your Administrator to get you account unlocked."

    Public Sub New(ByVal SystemData As SystemData)
        _SystemData = SystemData
        ' Initialize must run before SetUser, because failure counting, locking and the
        ' remaining-attempt text all read _maxLoginAttempts.
        Initialize()
    End Sub

    Public Sub New(ByVal SystemData As SystemData, ByVal username As String, ByVal password As String, ByRef userRec As UserData.UsersRow)
        _SystemData = SystemData
        Initialize()
        Me.SetUser(username, password, userRec)
    End Sub

    Public ReadOnly Property Status() As LoginStatus
        Get
            Return _Status
        End Get
    End Property

    Public ReadOnly Property Message() As String
        Get
            Return _message
        End Get
    End Property

    Public Sub SetUser(ByVal username As String, ByVal password As String, ByRef userRec As UserData.UsersRow)
        ' Stays WrongUserName when no row passes the exact-name check below, and _message then
        ' keeps the generic text from Initialize.
        Dim retval = LoginStatus.WrongUserName
        Dim users() As DataRow = _SystemData.db.Users.Select("User_Name = " & DataAccess.dbS(username))
        For i As Integer = 0 To users.Length - 1
            Dim user = CType(users(i), UserData.UsersRow)
            ' DataTable.Select compares strings case-insensitively unless the table is set to be
            ' case-sensitive, so this comparison is what makes usernames case-sensitive.
            If (username = user.User_Name) Then
                userRec = user
                retval = _ValidateLogon(user, password)
                ' The matched user becomes the current user and is saved whatever the validation
                ' result, including disabled, locked or wrong-password outcomes.
                _SystemData.CurrentUserRef = user.UserRef
                _SystemData.Save()
                Exit For
            End If
        Next
        _Status = retval
    End Sub

    Private Function _ValidateLogon(ByRef user As UserData.UsersRow, ByVal userPassword As String) As LoginStatus
        ' The order matters: a disabled or locked account is rejected even when the password is
        ' correct, and its counter is left unchanged.
        If user.Disable_Login Then
            _message = LoginAccountDisabled
            Return LoginStatus.AccountDisabled
        ElseIf user.isUserLockedOut Then
            _message = LoginLockedMessage(user.Password_Counter)
            Return LoginStatus.AccountLocked
        ElseIf (PassWord.GetHash(userPassword) = user.EYP_Password) Then
            Dim sql = ResetUserLogginDetailsWhenLogginOKSQL(user)
            DataAccess.RunSQL(sql, DataAccess.DBSettingGlobal())
            _message = "OK"
            Return LoginStatus.OK
        Else
            ' When the limit is 0, which is the default if the setting is absent, failures are
            ' neither counted nor persisted and the account never locks.
            If _maxLoginAttempts > 0 Then
                user.Password_Counter += 1
                Dim sql = PasswordCounterSQL(user)
                DataAccess.RunSQL(sql, DataAccess.DBSettingGlobal())
                ' Example: with a limit of 3 and a stored counter of 2, the counter becomes 3 and
                ' is saved, then the lock is saved and the message reads "3 failed attempts".
                If user.Password_Counter >= _maxLoginAttempts Then
                    user.isUserLockedOut = True
                    sql = UserLockedOutSQL(user)
                    DataAccess.RunSQL(sql, DataAccess.DBSettingGlobal())
                    _message = LoginLockedMessage(user.Password_Counter)
                    Return LoginStatus.AccountLocked
                End If
            End If
            ' Example: with a limit of 3 and a counter now at 1, the message says "You have 2 more
            ' attempts".
            _message = LoginFailedMessage(user.Password_Counter)
            Return LoginStatus.WrongPassword
        End If
    End Function

    Private Sub Initialize()
        _message = LoginFailedMessage(0)
        ' A missing setting yields "0", which turns off lockout; CInt throws if the stored value
        ' is not numeric.
        _maxLoginAttempts = CInt(_SystemData.GetValue(PassWord.SetUpValues.maxLoginAttempts.ToString, "0"))
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal; Nothing becomes an
    ''' empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return value.ToString.Replace("'", "''")
    End Function

    Private Shared Function PasswordCounterSQL(ByVal user As UserData.UsersRow) As String
        Dim sql As New StringBuilder
        sql.Append("UPDATE Users SET Password_Counter = ")
        sql.Append(user.Password_Counter.ToString)
        sql.Append(" WHERE userref = '")
        sql.Append(SqlText(user.UserRef))
        sql.Append("'")
        Return sql.ToString
    End Function

    Private Shared Function UserLockedOutSQL(ByVal user As UserData.UsersRow) As String
        Dim sql As New StringBuilder
        sql.Append("UPDATE Users SET isUserLockedOut = 1 ")
        sql.Append(" WHERE userref = '")
        sql.Append(SqlText(user.UserRef))
        sql.Append("'")
        Return sql.ToString
    End Function

    Private Shared Function ResetUserLogginDetailsWhenLogginOKSQL(ByVal user As UserData.UsersRow) As String
        Dim sql As New StringBuilder
        sql.Append("UPDATE [Users] ")
        sql.Append("SET ")
        sql.Append("[isUserLockedOut] = 0")
        sql.Append(",[Password_Counter] = 0")
        sql.Append(",[Last_Modified_Date] = ").Append(DataAccess.dbDf(Now, False)) 'don't register this modification as it bears no relevance in the day to day of the database. It just registers the fact when successful loggin is done.
        sql.Append(" WHERE UserRef = '").Append(SqlText(user.UserRef)).Append("'")
        Return sql.ToString
    End Function

    Private Function LoginLockedMessage(ByVal PasswordCounter As Integer) As String
        Dim sql As New StringBuilder
        With sql
            .Append("You have made ")
            .Append(PasswordCounter.ToString)
            ' Pluralises by count, so 1 gives "attempt" and any other number gives "attempts".
            .Append(" failed attempt").Append(IIf(PasswordCounter = 1, "", "s").ToString)
            .Append(" to login. ")
            .Append("Your account is now locked. Please contact your Administrator to get you account unlocked.")
        End With
        Return sql.ToString
    End Function

    Private Function LoginFailedMessage(ByVal Password_Counter As Integer) As String
        Dim sql As New StringBuilder
        sql.Append("Please enter a valid username and password").AppendLine()
        sql.Append(_LoginFailedMessage(Password_Counter)).AppendLine()
        sql.Append("Please note your username and password are Case Sensitive.").AppendLine()
        sql.Append("If you have forgotten your username or password contact your local administrator.").AppendLine()
        sql.Append("If this is not applicable then please call the Key support.")
        Return sql.ToString
    End Function

    Private Function _LoginFailedMessage(ByVal Password_Counter As Integer) As String
        Dim sql As New StringBuilder
        ' The remaining-attempts line appears only after at least one counted failure, so the
        ' initial message has a blank line in its place.
        If (Password_Counter > 0) Then
            Dim moreAttemts As Integer = _maxLoginAttempts - Password_Counter
            With sql
                .Append("You have ").Append(moreAttemts.ToString)
                .Append(" more attempt").Append(IIf(moreAttemts = 1, "", "s").ToString)
                .Append(" to login before your account is locked.")
                .AppendLine()
            End With
        End If
        Return sql.ToString
    End Function


End Class
