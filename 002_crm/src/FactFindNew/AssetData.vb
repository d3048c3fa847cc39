' Groups the asset amounts of two applicants and their joint holdings with advice and review
' details. TotalAssets combines the three ApplicantAssets totals the same way each of them
' combines its own fields. Clone returns a copy whose asset objects are separate from this
' instance's.
Option Strict On
Option Explicit On
Option Compare Binary


Namespace FactFindNew


    Public Class AssetData

        ''' <summary>
        ''' Each holder starts with all amounts at 0, so the combined total is 0 rather than Nothing
        ''' unless every amount is cleared.
        ''' </summary>
        Public Applicant1Assets As New ApplicantAssets
        Public Applicant2Assets As New ApplicantAssets
        Public ApplicantJointAssets As New ApplicantAssets
        Public Advised As Boolean = False
        Public AdvisedSet As Boolean
        Public ReviewDate As String
        Public ReviewDateSet As Boolean
        Public ReviewNotes As String


        Public ReadOnly Property TotalAssets() As Double?
            Get
                If Applicant1Assets.TotalAssets.HasValue _
                OrElse Applicant2Assets.TotalAssets.HasValue _
                OrElse ApplicantJointAssets.TotalAssets.HasValue Then
                    Return DoubleValue(Applicant1Assets.TotalAssets) + DoubleValue(Applicant2Assets.TotalAssets) + DoubleValue(ApplicantJointAssets.TotalAssets)
                End If
            End Get
        End Property


        Private Function DoubleValue(ByVal nd As Double?) As Double
            If nd.HasValue Then
                Return nd.Value
            End If
        End Function


        Public Function Clone() As AssetData
            Dim a As New AssetData
            ' Cloning each holder keeps edits to the copy away from this instance's asset objects.
            a.Applicant1Assets = Applicant1Assets.Clone
            a.Applicant2Assets = Applicant2Assets.Clone
            a.ApplicantJointAssets = ApplicantJointAssets.Clone
            a.Advised = Advised
            a.AdvisedSet = AdvisedSet
            a.ReviewDate = ReviewDate
            a.ReviewDateSet = ReviewDateSet
            a.ReviewNotes = ReviewNotes
            Return a
        End Function



    End Class

End Namespace
