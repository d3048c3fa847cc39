Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography


''' <summary>
''' Shared password helper: GetHash produces a marked hash string, and IsValid checks a candidate
''' against configurable rules, showing every failure in one message box.
''' </summary>
Public Class PassWord
    ''' <summary>
    ''' GetHash prefixes every result with this marker, and IsValid rejects passwords that start
    ''' with it, so no accepted password begins the way a hash does.
    ''' </summary>
    Friend Const HIDDENCHAR As String = "~"
    ''' <summary>
    ''' Holds the settings passed to the latest IsValid call. HasMinMax reads it, so IsValid must
    ''' assign it before the rules run.
    ''' </summary>
    Private Shared _userSystemData As SystemData

    ''' <summary>
    ''' Trims spaces, takes the SHA-256 of the UTF-8 bytes and renders it as hex. The 64 hex digits
    ''' are cut to 29 starting at index 1, then the marker is prepended, giving a 30-character
    ''' result.
    ''' </summary>
    Public Shared Function GetHash(ByVal Password As String) As String
        Dim textEncoding As System.Text.Encoding = System.Text.Encoding.UTF8
        Dim passwordText As String = Password
        ' Only the space character is trimmed, so "abc " and "abc" hash alike while tabs are kept.
        Dim passwordBytes As Byte() = textEncoding.GetBytes(passwordText.Trim(" "c))

        Dim SHA256 As New SHA256Managed
        Dim hash As String = BitConverter.ToString(SHA256.ComputeHash(passwordBytes))

        ' BitConverter writes byte pairs joined by dashes, e.g. "A1-B2-…"; removing the dashes
        ' leaves 64 hex digits.
        hash = hash.Replace("-", "")
        If hash.Length > 29 Then hash = hash.Substring(1, 29)

        Return HIDDENCHAR & hash
    End Function

    ''' <summary>
    ''' Runs every enabled rule rather than stopping at the first failure, so the message lists all
    ''' problems. The length and leading-marker checks always run; the other two run only when their
    ''' setting reads exactly "True".
    ''' </summary>
    Public Shared Function IsValid(ByVal PassWord As String, ByVal UserName As String, ByRef userSystemData As SystemData) As Boolean
        _userSystemData = userSystemData
        
        Dim PassWordFailReason As New StringBuilder
        Dim Tests As New Queue(Of Boolean)

        Tests.Enqueue(HasMinMax(PassWord, PassWordFailReason))
        Tests.Enqueue(DosentStartWithTilder(PassWord, PassWordFailReason))

        ' The default "False" means a missing setting disables this rule, and the comparison with
        ' "True" is case-sensitive.
        If _userSystemData.GetValue(SetUpValues.PassWordHasNumberAndDidget.ToString, False.ToString) = "True" Then
            Tests.Enqueue(HasNumberAndDigit(PassWord, PassWordFailReason))
        End If
        If _userSystemData.GetValue(SetUpValues.PassWordDosentContainUserName.ToString, False.ToString) = "True" Then
            Tests.Enqueue(DosentContainUserName(PassWord, UserName, PassWordFailReason))
        End If

        ' For example, if both the length rule and the user-name rule fail, the count is 2 and the
        ' plural heading is used.
        If Tests.Contains(False) Then
            If countPassWordErrors(Tests).Equals(1) Then
                PassWordFailReason.Insert(0, "There is a problem with the password" & System.Environment.NewLine)
            Else
                PassWordFailReason.Insert(0, "There are the following problems with the password" & System.Environment.NewLine)
            End If
            DataAccess.MsgBox(PassWordFailReason.ToString, MsgBoxStyle.Information, "The Key")
            Return False
        Else
            Return True
        End If

    End Function

    Private Shared Function countPassWordErrors(ByVal tests As Queue(Of Boolean)) As Integer
        Dim countFails As Integer = 0
        For Each thisTest As Boolean In tests
            If thisTest.Equals(False) Then
                countFails += 1
            End If
        Next
        Return countFails

    End Function

    ''' <summary>
    ''' Fails when either string contains the other, ignoring case: password "Bob12" with user "bob"
    ''' fails, and so does password "ob" with user "bob". An empty password or user name always
    ''' fails, since every string contains "".
    ''' </summary>
    Private Shared Function DosentContainUserName(ByVal PassWord As String, ByVal UserName As String, ByRef FailReason As StringBuilder) As Boolean
        If PassWord.ToLower.Contains(UserName.ToLower()) Or UserName.ToLower.Contains(PassWord.ToLower) Then
            FailReason.Append("It must not contain the user name ").AppendLine()
            Return False
        Else
            Return True
        End If

    End Function

    Private Shared Function DosentStartWithTilder(ByVal password As String, ByRef FailReason As StringBuilder) As Boolean
        ' An empty password passes this check; HasMinMax rejects it whenever the minimum length is
        ' above zero.
        If password = "" Then Return True
        If password.Chars(0) = HIDDENCHAR Then
            FailReason.Append("It can't start with ").Append(HIDDENCHAR).AppendLine()
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Builds a pattern such as ^.{4,8}$ from the settings, with defaults 4 and 8, so the whole
    ''' length must fall within the inclusive range. With the defaults, a 9-character password
    ''' fails.
    ''' </summary>
    Private Shared Function HasMinMax(ByVal Password As String, ByRef FailReason As StringBuilder) As Boolean
        Dim RegularExpression As New StringBuilder
        Dim myMax, myMin As String

        myMin = _userSystemData.GetValue(SetUpValues.PasswordMinLength.ToString, "4")
        myMax = _userSystemData.GetValue(SetUpValues.PasswordMaxLength.ToString, "8")

        RegularExpression.Append("^.{").Append(myMin)
        RegularExpression.Append(",").Append(myMax).Append("}$")


        If Regex.IsMatch(Password, RegularExpression.ToString) Then
            Return True
        Else
            FailReason.Append("It must be between ")
            FailReason.Append(myMin).Append(" and ").Append(myMax)

            FailReason.Append(" characters long")
            FailReason.AppendLine()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Scans characters and returns True as soon as both a letter and a digit have been seen, e.g.
    ''' "abc1" passes at index 3 while "abcd" fails. Char.IsLetter also counts non-Latin letters.
    ''' </summary>
    Private Shared Function HasNumberAndDigit(ByVal Password As String, ByRef FailReason As StringBuilder) As Boolean
        Dim HasLetter As Boolean = False
        Dim HasDidget As Boolean = False
        Dim LookAtThisChar As Char

        For i As Integer = 0 To Password.Length - 1
            LookAtThisChar = Password.Chars(i)
            If Char.IsLetter(LookAtThisChar) Then HasLetter = True
            If Char.IsDigit(LookAtThisChar) Then HasDidget = True
            If HasLetter And HasDidget Then Return True
        Next
        FailReason.Append("Passwords require at least one alpha character and one numerical character").AppendLine()
        Return False

    End Function

    ''' <summary>
    ''' Each member's name, via ToString, is the key looked up in SystemData.
    ''' </summary>
    Public Enum SetUpValues
        PassWordHasNumberAndDidget
        PassWordDosentContainUserName
        PasswordMinLength
        PasswordMaxLength
        maxLoginAttempts
    End Enum

End Class
