''' <summary>
''' Pairs display text with a document reference; ToString shows only the text.
''' </summary>
Public Class FFitem
    Public Text As String
    Public DocRef As String

    Public Overrides Function ToString() As String
        Return Me.Text
    End Function


End Class
Public Class AddDocument
    Inherits System.Windows.Forms.Form

End Class
