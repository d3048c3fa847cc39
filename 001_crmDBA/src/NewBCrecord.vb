''' <summary>
''' Holds one quote's cover choices, sums assured, excess, premium, commission, notes and file
''' details as public fields, plus the property Address. premiumFeq keeps only the first character
''' it is given, so "Monthly" is stored as "M".
''' </summary>
Public Class NewBCrecord
    Public Provider As String
    Public buildings_cover As Boolean
    Public contents_cover As Boolean
    Public buildings_accidental_damage As Boolean
    Public buildings_sum_assured As Int64
    Public buildings_voluntary_excess As Int64
    Public contents_sum_assured As Int64
    Public family_legal_protection_cover As Boolean
    Public premium As Double
    Public m_premiumFeq As String
    Public CommissionValue As Double
    Public Property premiumFeq() As String
        Get
            Return m_premiumFeq
        End Get
        Set(ByVal value As String)
            m_premiumFeq = Left(value, 1)
        End Set
    End Property
    Public filename As String
    Public QuoteDescription As String
    Public Notes As String
    Public Address As PropertyDetails
    Public QuoteDataFile As String
    Public QuoteDataEngine As String
End Class
