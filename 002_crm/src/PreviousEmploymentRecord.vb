' Holds one previous job as public fields: occupation, employer, start date and leave date.
' Records can be tested for emptiness and copied into a new instance.
Option Strict Off
Option Explicit On

Public Class PreviousEmploymentRecord

    Public Occupation As String
    Public Employer As String
    Public Started As Date
    Public Left As Date

    Public Sub New()
        MyBase.New()

    End Sub

    Public Sub New(ByVal pstrOccupation As String, ByVal pstrEmployer As String, ByVal pdtStarted As Date, ByVal pdtLeft As Date)
        MyBase.New()
        Occupation = pstrOccupation
        Employer = pstrEmployer
        Started = pdtStarted
        Left = pdtLeft
    End Sub

    ''' <summary>
    ''' Starts as True and turns False as soon as either string is non-empty or either date differs
    ''' from the default Date value, so an all-default record is empty.
    ''' </summary>
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            Dim m_value As Boolean = True
            If Not Occupation.Equals(String.Empty) = True Or Occupation <> "" Then
                m_value = False
            End If
            If Not Employer.Equals(String.Empty) = True Or Employer <> "" Then
                m_value = False
            End If
            If Not Started.Equals(Nothing) = True Then
                m_value = False
            End If
            If Not Left.Equals(Nothing) = True Then
                m_value = False
            End If
            Return m_value
        End Get
    End Property

    Public Function Clone() As PreviousEmploymentRecord
        ' Dates are value types and strings immutable, so changing the clone's fields leaves this
        ' record unchanged.
        Clone = New PreviousEmploymentRecord(Occupation, Employer, Started, Left)
    End Function

End Class
