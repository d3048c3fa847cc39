' Wraps a display string and a DataRow in one object so both can be stored in a tree node's Tag,
' and offers shared helpers that turn such a tag back into the holder or its row. The helpers use
' TryCast, so any tag that is not a TreeDataHolder, including Nothing, yields Nothing instead of
' throwing.
Namespace RWL
    Public Class TreeDataHolder

        Private _text As String
        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal Value As String)
                _text = Value
            End Set
        End Property

        Private _RWLDataRow As System.Data.DataRow
        Public Property RWLDataRow() As System.Data.DataRow
            Get
                Return _RWLDataRow
            End Get
            Set(ByVal Value As System.Data.DataRow)
                _RWLDataRow = Value
            End Set
        End Property

        Public Sub New(ByVal text As String, ByVal rwldatarow As System.Data.DataRow)
            Me.Text = text
            Me.RWLDataRow = rwldatarow
        End Sub
        ''' <summary>
        ''' Leaves Text as Nothing, for callers that only need the row.
        ''' </summary>
        Public Sub New(ByVal rwldatarow As System.Data.DataRow)
            Me.RWLDataRow = rwldatarow
        End Sub
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns Nothing both when the tag is not a holder and when the holder's row was never
        ''' set.
        ''' </summary>
        Public Shared Function ToDataRow(ByVal TreeTag As Object) As System.Data.DataRow
            Dim temp As TreeDataHolder = ToTreeDataHolder(TreeTag)
            If Not temp Is Nothing Then
                Return temp.RWLDataRow
            End If
            Return Nothing
        End Function

        Public Shared Function ToTreeDataHolder(ByVal TreeTag As Object) As TreeDataHolder
            Dim temp As TreeDataHolder = TryCast(TreeTag, TreeDataHolder)
            If Not temp Is Nothing Then
                Return temp
            End If
            Return Nothing
        End Function
    End Class
End Namespace
