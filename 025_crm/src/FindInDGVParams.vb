''' <summary>
''' Carries one search's settings and results between the form and FindText. StartRow is both where
''' the next scan begins and where a match is recorded, and FoundRow is -1 until a row matches.
''' </summary>
Public Class FindInDGVParams
    Public DataGridView As DataGridView = Nothing
    Public FindValue As String = String.Empty
    Public ColumnIndex As Integer = 0
    Public StartRow As Integer = 0
    Public Direction As FindInDGVDirection = FindInDGVDirection.Forwards
    Public FoundRow As Integer = -1
    Public ShowNotFoundMsgs As Boolean = True

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies every field into a new object, but the grid itself is shared, not copied.
    ''' </summary>
    Public ReadOnly Property Clone() As FindInDGVParams
        Get
            Dim objFindInDGVParams As New FindInDGVParams
            objFindInDGVParams.DataGridView = Me.DataGridView
            objFindInDGVParams.FindValue = Me.FindValue
            objFindInDGVParams.ColumnIndex = Me.ColumnIndex
            objFindInDGVParams.StartRow = Me.StartRow
            objFindInDGVParams.Direction = Me.Direction
            objFindInDGVParams.FoundRow = Me.FoundRow
            objFindInDGVParams.ShowNotFoundMsgs = Me.ShowNotFoundMsgs
            Return objFindInDGVParams
        End Get
    End Property
End Class
