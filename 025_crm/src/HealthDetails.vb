''' <summary>
''' One applicant's health details on the personal screen: national insurance number, smoker,
''' and the doctor's address and telephone. The screen reads and writes the fields itself.
''' </summary>
Public Class HealthDetails
End Class
