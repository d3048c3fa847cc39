Imports System.Text
Imports System.Text.RegularExpressions

Public Class Validation

    ''' <summary>
    ''' Tests whether a specified email address is valid
    ''' </summary>
    ''' <param name="Email">The email address to test</param>
    ''' <returns>
    ''' <b>True</b> if the email address is valid; otherwise <b>False</b>
    ''' </returns>
    ''' <remarks>
    ''' For domains, the list of valid top level domains is limited to
    ''' 2, 3, or 4 alphabetic characters otherwise numeric values like
    ''' IP addresses are allowed.
    ''' </remarks>
    Public Shared Function isEmailAddressValid(ByVal Email As String) As Boolean
        Dim rxValidation As Regex = New Regex("^([a-zA-Z0-9_\-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$", RegexOptions.IgnorePatternWhitespace)
        ' Null or empty returns False before the pattern is tried.
        If String.IsNullOrEmpty(Email) Then
            Return False
        Else
            Return rxValidation.IsMatch(Email)
        End If
    End Function

    ''' <summary>
    ''' Tests whether every email address in a list of addresses separated
    ''' by semicolons is valid
    ''' </summary>
    ''' <param name="List">The list of email addresses to test</param>
    ''' <returns>
    ''' <b>True</b> if all email addresses are valid; otherwise <b>False</b>
    ''' </returns>
    Public Shared Function isEmailAddressListValid(ByVal List As String) As Boolean
        For Each sItem As String In List.Split(";")
            If Not isEmailAddressValid(sItem) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Tests whether every email address in a list of addresses separated
    ''' by semicolons is valid. If not, the string passed in is set to
    ''' a list of the invalid addresses for display.
    ''' </summary>
    ''' <param name="List">The list of email addresses to test</param>
    ''' <returns>
    ''' <b>True</b> if all email addresses are valid; otherwise <b>False</b>
    ''' </returns>
    Public Shared Function isEmailAddressListValid(ByVal List As String, ByRef DisplayListOfErrors As String) As Boolean
        Dim sbblock As New StringBuilder
        Dim bResult As Boolean = True
        For Each sItem As String In List.Split(";")
            If Not isEmailAddressValid(sItem) Then
                sbblock.Append(sItem).Append(" is not a valid email address").AppendLine()
                bResult = False
            End If
        Next
        ' When every item is valid, DisplayListOfErrors keeps whatever it held.
        If Not bResult Then
            DisplayListOfErrors = String.Copy(sbblock.ToString)
        End If
        Return bResult
    End Function

End Class
