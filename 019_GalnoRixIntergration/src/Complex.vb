<Serializable()>
Public Enum eIntegrationMethod
    DotNetDLL = 0
    EXE
    WEBLINK
End Enum

''' <summary>
''' Numbering starts at zero explicitly. Add new members only at the end so stored values keep
''' their meaning.
''' </summary>
<Serializable()>
Public Enum eIntegrationType
    Life = 0
    Home
    ASU
    AVM
    Conveyancer
    CardPayment
    IncomeProtection
    MPPI
    CriticalIllness
    SecureLoans
    WholeOfLife
End Enum

<Serializable()>
Public Enum Mode
    Quote = 0
    Review
    Apply
End Enum
