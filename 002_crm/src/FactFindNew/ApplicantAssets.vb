' Holds one applicant's asset amounts as seven nullable values and totals them. TotalAssets is
' Nothing only when every amount is Nothing. Otherwise it adds the amounts through DoubleValue,
' which counts a missing amount as zero.
Option Strict On
Option Explicit On
Option Compare Binary


Namespace FactFindNew


    Public Class ApplicantAssets

        Public MainResidence As Double?
        Public OtherProperties As Double?
        Public CashDeposits As Double?
        Public PepIsa As Double?
        Public CompanyPensionSchemes As Double?
        Public PersonalPensions As Double?
        Public OtherInvestments As Double?

        ''' <summary>
        ''' The parameterless constructor sets every amount to 0 rather than Nothing, so a new
        ''' instance totals 0, not Nothing.
        ''' </summary>
        Public Sub New()
            Me.New(0, 0, 0, 0, 0, 0, 0)
        End Sub

        Public Sub New(ByVal pdecMainResidence As Double?, _
                        ByVal pdecOtherProperties As Double?, _
                        ByVal pdecCashDeposits As Double?, _
                        ByVal pdecPepIsa As Double?, _
                        ByVal pdecCompanyPensionSchemes As Double?, _
                        ByVal pdecPersonalPensions As Double?, _
                        ByVal pdecOtherInvestments As Double?)
            Me.MainResidence = pdecMainResidence
            Me.OtherProperties = pdecOtherProperties
            Me.CashDeposits = pdecCashDeposits
            Me.PepIsa = pdecPepIsa
            Me.CompanyPensionSchemes = pdecCompanyPensionSchemes
            Me.PersonalPensions = pdecPersonalPensions
            Me.OtherInvestments = pdecOtherInvestments
        End Sub

        Public ReadOnly Property TotalAssets() As Double?
            Get
                ' A single set amount is enough to produce a sum. For example, MainResidence
                ' 200000 with the rest Nothing gives 200000.
                If Me.MainResidence.HasValue OrElse _
                Me.OtherProperties.HasValue OrElse _
                Me.CashDeposits.HasValue OrElse _
                Me.PepIsa.HasValue OrElse _
                Me.CompanyPensionSchemes.HasValue OrElse _
                Me.PersonalPensions.HasValue OrElse _
                Me.OtherInvestments.HasValue Then
                    Return DoubleValue(Me.MainResidence) _
                    + DoubleValue(Me.OtherProperties) _
                    + DoubleValue(Me.CashDeposits) _
                    + DoubleValue(Me.PepIsa) _
                    + DoubleValue(Me.CompanyPensionSchemes) _
                    + DoubleValue(Me.PersonalPensions) _
                    + DoubleValue(Me.OtherInvestments)
                End If
            End Get
        End Property


        ''' <summary>
        ''' With no value the function ends without Return, so VB returns the Double default of 0
        ''' and the unset amount drops out of the sum.
        ''' </summary>
        Private Function DoubleValue(ByVal nd As Double?) As Double
            If nd.HasValue Then
                Return nd.Value
            End If
        End Function


        ''' <summary>
        ''' Double? is a value type, so the copy holds its own values and later changes to either
        ''' instance do not affect the other.
        ''' </summary>
        Public Function Clone() As ApplicantAssets
            Return New ApplicantAssets(MainResidence, OtherProperties, CashDeposits, PepIsa, CompanyPensionSchemes, PersonalPensions, OtherInvestments)
        End Function

    End Class

End Namespace
