''' <summary>Other names of a value as in eIntegrationType.</summary>
<Serializable()>
Public Enum eIntegrationMethod
    DotNetDLL = 0
    Dll = DotNetDLL
    EXE
    Executable = EXE
    WEBLINK
    href = WEBLINK
End Enum

''' <summary>
''' Numbering starts at zero explicitly. Add new members only at the end so stored values keep
''' their meaning. Callers know some values under more than one name. ToString gives one name
''' per value: the names stand in value order, and each value's own name stands where the binary
''' search of Enum.ToString lands. The other names before it are XmlIgnore'd, so XML writes that
''' name too.
''' </summary>
<Serializable()>
Public Enum eIntegrationType
    <Xml.Serialization.XmlIgnore()> LifeInsurance = Life
    <Xml.Serialization.XmlIgnore()> LifeQuote = Life
    <Xml.Serialization.XmlIgnore()> LifeTerm = Life
    <Xml.Serialization.XmlIgnore()> LifeLib = Life
    <Xml.Serialization.XmlIgnore()> Term = Life
    <Xml.Serialization.XmlIgnore()> TermCode = Life
    Life = 0
    GenLifeProtection = Life
    Meerkat = Life
    MBox = Life
    InsuranceQuotations = Life
    <Xml.Serialization.XmlIgnore()> HomeInsurance = Home
    <Xml.Serialization.XmlIgnore()> HomeBuildings = Home
    <Xml.Serialization.XmlIgnore()> BuildingInsurance = Home
    Home = 1
    NetQuote = Home
    BondCode = Home
    PILib = Home
    portvuBuildContents = Home
    RoadsideAssist = Home
    ASU
    ASULib = ASU
    AVM
    <Xml.Serialization.XmlIgnore()> Conveyance = Conveyancer
    <Xml.Serialization.XmlIgnore()> Conveyancing = Conveyancer
    <Xml.Serialization.XmlIgnore()> Converancer2_0 = Conveyancer
    Conveyancer = 4
    <Xml.Serialization.XmlIgnore()> Cards = CardPayment
    CardPayment = 5
    CardPayment_TakePayment = CardPayment
    IncomeProtection
    Protection = IncomeProtection
    IPLib = IncomeProtection
    CINopolis = IncomeProtection
    Phi = IncomeProtection
    GenericIP = IncomeProtection
    <Xml.Serialization.XmlIgnore()> PPI = MPPI
    MPPI = 7
    MPPICode = MPPI
    Sesame = MPPI
    <Xml.Serialization.XmlIgnore()> Critical = CriticalIllness
    CriticalIllness = 8
    CIC = CriticalIllness
    <Xml.Serialization.XmlIgnore()> SecuredLoan = SecureLoans
    <Xml.Serialization.XmlIgnore()> SecuredLoans = SecureLoans
    SecureLoans = 9
    SecureL = SecureLoans
    SecuredLoanDBase = SecureLoans
    <Xml.Serialization.XmlIgnore()> Ci_Wol = WholeOfLife
    WholeOfLife = 10
    <Xml.Serialization.XmlIgnore()> Insurance = Application
    Application = 11
    AML
    IDAuth
    <Xml.Serialization.XmlIgnore()> HomePhoneInsurance = Landline
    Landline = 14
    LifeQuoteWithCriticalIllness
    Coversheet
    GalnoRix
    UAIS
    Mortgage
End Enum

''' <summary>Other names of a value as in eIntegrationType.</summary>
<Serializable()>
Public Enum Mode
    <Xml.Serialization.XmlIgnore()> [New] = Quote
    <Xml.Serialization.XmlIgnore()> NewApp = Quote
    <Xml.Serialization.XmlIgnore()> Live = Quote
    <Xml.Serialization.XmlIgnore()> Quotation = Quote
    Quote = 0
    <Xml.Serialization.XmlIgnore()> Solidify = Review
    Review = 1
    Apply
    Test
End Enum
