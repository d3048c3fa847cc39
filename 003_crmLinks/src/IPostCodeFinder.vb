''' <summary>
''' Contract for a postcode lookup: set ServerName, call LookupPostCode with a code, then read the
''' organisation, address lines and postcode it exposes read-only.
''' </summary>
Public Interface IPostCodeFinder
    ReadOnly Property OrganisationName() As String
    ReadOnly Property AddessLine1() As String
    ReadOnly Property AddessLine2() As String
    ReadOnly Property AddessLine3() As String
    ReadOnly Property AddessLine4() As String
    ReadOnly Property PostCode() As String
    Function LookupPostCode(ByVal postCode As String) As Boolean
    Property ServerName() As String
End Interface
