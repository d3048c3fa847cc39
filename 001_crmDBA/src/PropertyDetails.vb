Public Class PropertyDetails
    Public Addr1 As String
    Public Addr2 As String
    Public Addr3 As String
    Public Addr4 As String
    Public AddrPC As String
    Public NumberBedrooms As Integer
    Public ConstructionYear As Integer
    Public PropertyType As String
    ''' <summary>
    ''' True only when the postcode, first address line, a construction year above 1000 and a
    ''' non-zero bedroom count are all set. In VB, Nothing = "" is True, so unset strings also fail.
    ''' </summary>
    Public Function DataCompleted() As Boolean
        If AddrPC = "" Then Return False
        If Addr1 = "" Then Return False
        If ConstructionYear <= 1000 Then Return False 'one to one has invalid date year inputs ... return false to prevent this
        If NumberBedrooms = 0 Then Return False
        Return True
    End Function
End Class
