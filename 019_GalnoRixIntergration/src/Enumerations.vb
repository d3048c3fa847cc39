Public Enum eCreditCardPaymentType
    ValuationFee
    ClientFree
    cctKeyedIn
End Enum
''' <summary>
''' Callers know some values under more than one name. ToString gives one name per value: the
''' names stand in value order, and each value's own name stands where the binary search of
''' Enum.ToString lands. The other names before it are XmlIgnore'd, so XML writes that name too.
''' </summary>
Public Enum eClientInfoHolderInfo
    Unknown = 0
    None = Unknown
    <Xml.Serialization.XmlIgnore()> app1 = First
    <Xml.Serialization.XmlIgnore()> Client = First
    <Xml.Serialization.XmlIgnore()> Client1 = First
    <Xml.Serialization.XmlIgnore()> ClientInfo_HI_App1 = First
    First = 1
    Lead = First
    user1 = First
    [Single] = First
    single_client = First
    single_life = First
    <Xml.Serialization.XmlIgnore()> app2 = Second
    Second = 2
    Client2 = Second
    ClientInfo_HI_App2 = Second
    Co_Lead = Second
    coupleExSpouses = Second
    <Xml.Serialization.XmlIgnore()> Both = Joint
    <Xml.Serialization.XmlIgnore()> jointly = Joint
    Joint = 3
    All = Joint
    JointHolder = Joint
    ClientInfo_HI_Joint = Joint
    couple_life = Joint
    joint_life_ex_spouses = Joint
    Executor
End Enum

''' <summary>Other names of a value as in eClientInfoHolderInfo.</summary>
Public Enum eInsuranceCoverLevel
    <Xml.Serialization.XmlIgnore()> decreasingTerm = Decreasing
    Decreasing = 0
    Level
    Increasing
End Enum
''' <summary>Other names of a value as in eClientInfoHolderInfo.</summary>
Public Enum eInsuranceQuotePremiumFrequency
    Weekly = 0
    Monthly
    Quaterly
    Quarterly = Quaterly
    <Xml.Serialization.XmlIgnore()> Annual = Annually
    Annually = 3
    Yearly = Annually
    <Xml.Serialization.XmlIgnore()> SinglePayment = Single_Payment
    Single_Payment = 4
    five_years
    three_years
End Enum

Public Enum eQuoteType
    Sale = 0
    Purchase
    Remortgage
    Life
End Enum

''' <summary>Other names of a value as in eClientInfoHolderInfo.</summary>
Public Enum eTenure
    Freehold = 0
    Leasehold
    Feuhold
    FullHold = Feuhold
    Commonhold
    FlyingFreehold
    <Xml.Serialization.XmlIgnore()> Unknown = NotKnown
    NotKnown = 5
    Undefined = NotKnown
    Unspecified = NotKnown
End Enum


''' <summary>
''' Same names as eInsuranceCoverLevel in a different order: Level is 2 here and 1 there, so
''' convert by name, not number. Other names of a value as in eClientInfoHolderInfo.
''' </summary>
Public Enum eBenefitBasis
    Decreasing = 0
    Increasing
    BenefitBasisLevel_Increasing = Increasing
    Level
    None
    FixedAmount
    BenefitBasisMonthly = FixedAmount
    OneoffAmount
End Enum
''' <summary>Other names of a value as in eClientInfoHolderInfo.</summary>
Public Enum eBenefitRate
    RPI = 0
    AEI
    ''' <summary>
    ''' Values 2 and 3 are unused and numbering resumes here, so Two_Percent is 5, Nine_Percent
    ''' is 12 and Unknown is 13.
    ''' </summary>
    One_Percent = 4
    FixedTo1 = One_Percent
    <Xml.Serialization.XmlIgnore()> FixedTo2 = Two_Percent
    Two_Percent = 5
    Three_Percent
    FixedTo3 = Three_Percent
    Four_Percent
    FixedTo4 = Four_Percent
    Five_Percent
    FixedTo5 = Five_Percent
    Six_Percent
    FixedTo6 = Six_Percent
    <Xml.Serialization.XmlIgnore()> FixedTo7 = Seven_Percent
    Seven_Percent = 10
    Eight_Percent
    FixedTo8 = Eight_Percent
    Nine_Percent
    FixedTo9 = Nine_Percent
    Unknown
    None
    BenefitRateNone = None
    DoNotProvide = None
    OneOffAmount
End Enum
