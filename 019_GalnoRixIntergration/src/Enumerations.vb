Public Enum eCreditCardPaymentType
    ValuationFee
    ClientFree
End Enum
Public Enum eClientInfoHolderInfo
    Unknown = 0
    First
    Second
    Joint
End Enum

Public Enum eInsuranceCoverLevel
    Decreasing = 0
    Level
    Increasing
End Enum
Public Enum eInsuranceQuotePremiumFrequency
    Weekly = 0
    Monthly
    Quaterly
    Annually
    Single_Payment
End Enum

Public Enum eQuoteType
    Sale = 0
    Purchase
    Remortgage
End Enum

Public Enum eTenure
    Freehold = 0
    Leasehold
    Feuhold
    Commonhold
    FlyingFreehold
    NotKnown
End Enum


''' <summary>
''' Same names as eInsuranceCoverLevel in a different order: Level is 2 here and 1 there, so
''' convert by name, not number.
''' </summary>
Public Enum eBenefitBasis
    Decreasing
    Increasing
    Level
End Enum
Public Enum eBenefitRate
    RPI
    AEI
    ''' <summary>
    ''' Values 2 and 3 are unused and numbering resumes here, so Two_Percent is 5, Nine_Percent
    ''' is 12 and Unknown is 13.
    ''' </summary>
    One_Percent = 4
    Two_Percent
    Three_Percent
    Four_Percent
    Five_Percent
    Six_Percent
    Seven_Percent
    Eight_Percent
    Nine_Percent
    Unknown
End Enum
