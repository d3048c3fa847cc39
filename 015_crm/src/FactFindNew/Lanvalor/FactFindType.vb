Namespace FactFindNew.Lanvalor

    Public Enum FactFindType As Integer
        ''' <summary>
        ''' NotKnown is 0, so it is the value of an unset FactFindType.
        ''' </summary>
        NotKnown
        ProtectionOnly
        MortgageLooking
        MortgageFound
        OwnerOccupied
    End Enum

End Namespace
