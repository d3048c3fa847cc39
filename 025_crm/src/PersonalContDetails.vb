''' <summary>
''' One applicant's marital status and previous surname on the personal screen, which reads and
''' writes the fields itself.
''' </summary>
Public Class PersonalContDetails
End Class
