''' <summary>
''' Holds the plain string fields of a company and firm, plus a list of business types, with no
''' logic of its own. BusinessType describes one category together with its market-scope flags, fee
''' and compensation text. It turns its Category into a display label through ToString and into a
''' product noun through Referrer.
''' </summary>
Public Class IDDdata
    Public CompanyLogo As String
    Public CompanyName As String
    Public CompanyAddress As String
    Public Address As String
    Public FSAnumber As String
    Public PermittedTypes As String
    Public FirmName As String
    Public FirmAddress As String
    Public Ownership As String
    Public ComplaintAddress As String
    Public ComplaintPhone As String
    ''' <summary>
    ''' Created empty with each instance, so entries can be added without a null check. It is
    ''' untyped, so anything added must be cast when read back.
    ''' </summary>
    Public BusinessTypes As New System.Collections.ArrayList
    Public PermittedCaption As String
End Class

Public Class BusinessType ' Representation of 1 business type (insurance, mortgages etc.)
    Public Category As BusinessCategory
    Public WholeMarket As Boolean
    Public WholeMarketTypes As String
    Public LimitedNumber As Boolean
    Public LimitedNumberTypes As String
    Public SingleProvider As Boolean
    Public SingleProviderTypes As String
    Public SingleProviderName As String
    Public AdviceGiven As Boolean
    Public Fee As String
    Public RefundFee As String
    Public Compensation As String

    ''' <summary>
    ''' Gives the display label for the category, so Category Mortgage returns "Mortgages". Any
    ''' category outside the four cases returns an empty string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Select Case Category
            Case BusinessCategory.Insurance : Return "Insurance"
            Case BusinessCategory.Investment : Return "Investment"
            Case BusinessCategory.Lifetime : Return "Lifetime mortgages and home reversion schemes"
            Case BusinessCategory.Mortgage : Return "Mortgages"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Gives the singular noun for the same category, so Lifetime returns "lifetime mortgage or
    ''' home reversion scheme". Unmatched categories return an empty string.
    ''' </summary>
    Public Function Referrer() As String
        Select Case Category
            Case BusinessCategory.Insurance : Return "policy"
            Case BusinessCategory.Investment : Return "investment"
            Case BusinessCategory.Lifetime : Return "lifetime mortgage or home reversion scheme"
            Case BusinessCategory.Mortgage : Return "mortgage"
            Case Else : Return ""
        End Select
    End Function

End Class
