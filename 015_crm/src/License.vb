Option Strict Off
Option Explicit On 
Public Class License
    Public NetworkID As Integer
    Public CompanyID As Long
    Public CompanyName As String
    Public MaxUsers As Integer
    Public ValidationCode As String
    Public ExpireDate As Date
    Public LicenseKey As String
    Public MortInsure As Boolean
    Public Investments As Boolean
    Public SiteRef As String 'optional
    Public Scan As Boolean

    Private m_LastError As String
    ReadOnly Property LastError() As String
        Get
            Return m_LastError
        End Get
    End Property

    Public Function Save(ByVal FileName As String) As Boolean
        ' Sets expiry to 30 days from now, and the round trip through a short date string drops
        ' the time of day; this must happen before the code is computed because the code includes
        ' the expiry day count.
        ExpireDate = DateAdd(DateInterval.Day, 30, Now()).ToShortDateString
        ValidationCode = GetValidationCode()
        crmDBA.DataAccess.SaveClass(Of License)(FileName, Me)
        ' Always reports True, so the return value does not show whether the save succeeded.
        Return True
    End Function

    ''' <summary>
    ''' Builds the code by joining, in order, the first two letters of the company name, name length
    ''' times MaxUsers, MaxUsers times 3, CompanyID times 2 (plus 22 when Scan is set), the rounded
    ''' value of 2 + NetworkID × 2.3, and the days from a fixed benchmark date to expiry.
    ''' </summary>
    Private Function GetValidationCode() As String
        Dim sCode As String = Left(CompanyName, 2)
        sCode = sCode & Len(CompanyName) * MaxUsers
        sCode = sCode & MaxUsers * 3
        Dim iOption As Long = CompanyID * 2
        If Scan = True Then iOption = iOption + 22
        sCode = sCode & iOption

        ' Example: "Acme Ltd", 5 users, CompanyID 10, Scan on, NetworkID 3 gives "Ac", "40", "15",
        ' "42", "9", then the day count.
        sCode = sCode & CLng(2.0 + NetworkID * 2.3)

        Dim iDayCount As Long
        Dim dBenchmark As New Date(2001, 9, 1)
        iDayCount = DateDiff(DateInterval.Day, dBenchmark, ExpireDate.AddHours(12))
        sCode = sCode & iDayCount.ToString()
        Dim sResult As String = sCode
        ' LastError is overwritten here on every computation, so it holds the last computed code
        ' rather than an error.
        m_LastError = "Computed ValidationCode=" & sResult & ", DayCount=" & iDayCount
        Return sResult
    End Function

    Public Function isValid() As Boolean
        ' The code is recomputed from the current fields, so a change to any of them, including
        ' ExpireDate, makes the license invalid.
        If Me.ValidationCode = GetValidationCode() Then
            Return True
        End If
        Return False
    End Function

    Public Function isTrial() As Boolean
        If Me.CompanyName = "Evaluation" Then
            Return True
        End If
        Return False
    End Function

    Public Function isInDate() As Boolean
        If DateTime.Compare(Me.ExpireDate, Now()) > 0 Then
            Return True
        End If
        Return False
    End Function

    Public Function DaysLeft() As Long
        ' DateDiff counts whole days, truncated; expiry 36 hours away gives 1, plus one, so 2.
        Dim iResult As Long = DateDiff(DateInterval.Day, Now(), Me.ExpireDate) + 1
        Return iResult
    End Function

    Public Function CheckLicenseKey(ByVal key As String) As Boolean
        ' Checks only that the key has exactly eight characters; its content is not examined.
        If Len(key) <> 8 Then Return False
        Return True
    End Function
End Class
