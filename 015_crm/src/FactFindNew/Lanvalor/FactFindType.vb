Namespace FactFindNew.Lanvalor

    Public Enum FactFindType As Integer
        ''' <summary>
        ''' NotKnown is 0, so it is the value of an unset FactFindType.
        ''' </summary>
        NotKnown
        ProtectionOnly
        MortgageLooking
        MortgageFound
        ' Types the screens test for that LanvalorFactFindType, worked out from the client's
        ' initial position, never gives, so those tests stay off.
        AssistedRemortgage
        TransferOfEquity
        Cancellation
    End Enum

End Namespace
