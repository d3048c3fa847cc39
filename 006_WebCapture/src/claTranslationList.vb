''' <summary>
''' A named translation table. Translate in claSettings matches ListType without regard to case and
''' looks up upper-cased keys in TranslationList. CustomDictionary serializes that list as item, key
''' and value elements. The constructor starts it empty.
''' </summary>
<Serializable()> _
Public Class claTranslationList
    Private sListType As String
    Private oTransList As CustomDictionary(Of String, String)

    Public Property ListType() As String
        Get
            Return sListType
        End Get
        Set(ByVal value As String)
            sListType = value
        End Set
    End Property

    Public Property TranslationList() As CustomDictionary(Of String, String)
        Get
            Return oTransList
        End Get
        Set(ByVal value As CustomDictionary(Of String, String))
            oTransList = value
        End Set
    End Property


    Public Sub New()
        oTransList = New CustomDictionary(Of String, String)
    End Sub

End Class
