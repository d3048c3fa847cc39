' Stand-in for the card-payment gateway that the DalreFen plug-in (022) reaches through the MI
' service's GetRepsonse: one address a payment, the payment's fields in it as "-<key><value>" parts
' joined by "&" (mc merchant, cd card number, ed expiry YYMM, am amount in pence, sc security code).
' The gateway checks the card and answers "-rc<code>-ms<message>", as the plug-in reads it: rc 00
' with an authorisation code when the payment is taken, else the ISO reply code of the fault.
Imports System.Net

Public Class CardGateway
    Private m_Authorisations As Integer

    Public Sub Handle(ByVal context As HttpListenerContext)
        Dim payment As New Dictionary(Of String, String)
        Dim query As String = Uri.UnescapeDataString(context.Request.Url.AbsolutePath)
        For Each part As String In query.Substring(query.IndexOf("/"c, 1) + 1).Split("&"c)
            Dim field As String = part.Substring(part.IndexOf("/"c) + 1)
            If field.StartsWith("-") AndAlso field.Length >= 3 Then payment(field.Substring(1, 2)) = field.Substring(3).Trim(""""c)
        Next
        Main.SendText(context, 200, "text/plain", Reply(payment))
    End Sub

    Private Function Reply(ByVal payment As Dictionary(Of String, String)) As String
        Dim card As String = Value(payment, "cd")
        Dim expiry As String = Value(payment, "ed")
        Dim amount As Integer
        If Value(payment, "mc") = "" Then Return "-rc03-msInvalid merchant"
        If Not LuhnValid(card) Then Return "-rc14-msInvalid card number"
        If Not Integer.TryParse(Value(payment, "am"), amount) OrElse amount <= 0 Then Return "-rc13-msInvalid amount"
        If expiry.Length <> 4 OrElse Not IsNumeric(expiry) OrElse CInt(expiry.Substring(2)) < 1 OrElse CInt(expiry.Substring(2)) > 12 Then Return "-rc54-msInvalid expiry date"
        If New Date(2000 + CInt(expiry.Substring(0, 2)), CInt(expiry.Substring(2)), 1).AddMonths(1) <= Today Then Return "-rc54-msExpired card"
        If Not Text.RegularExpressions.Regex.IsMatch(Value(payment, "sc"), "^\d{3,4}$") Then Return "-rcN7-msSecurity code mismatch"
        Return "-rc00-msAUTH" & (100000 + Threading.Interlocked.Increment(m_Authorisations)).ToString
    End Function

    Private Shared Function Value(ByVal payment As Dictionary(Of String, String), ByVal key As String) As String
        Dim result As String = Nothing
        Return If(payment.TryGetValue(key, result), result, "")
    End Function

    ''' <summary>
    ''' 12 to 19 digits whose Luhn sum is a multiple of 10.
    ''' </summary>
    Private Shared Function LuhnValid(ByVal card As String) As Boolean
        If Not Text.RegularExpressions.Regex.IsMatch(card, "^\d{12,19}$") Then Return False
        Dim sum As Integer
        For i As Integer = 0 To card.Length - 1
            Dim digit As Integer = AscW(card(card.Length - 1 - i)) - AscW("0"c)
            If i Mod 2 = 1 Then digit = If(digit * 2 > 9, digit * 2 - 9, digit * 2)
            sum += digit
        Next
        Return sum Mod 10 = 0
    End Function

End Class
