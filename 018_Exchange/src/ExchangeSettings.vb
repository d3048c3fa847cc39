''' <remarks>This is a configuration wrapper around all dll configuration values</remarks>
Public Class ExchangeSettings

    ''' <summary>
    ''' Initialised so a new or deserialized instance never has Nothing descriptions.
    ''' </summary>
    Private _CategorySelectorDescriptions As New CategoryDescriptions
    Public Property CategorySelectorDescriptions() As CategoryDescriptions
        Get
            Return _CategorySelectorDescriptions
        End Get
        Set(ByVal value As CategoryDescriptions)
            _CategorySelectorDescriptions = value
        End Set
    End Property

End Class
