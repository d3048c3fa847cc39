' Describes one supported integration: its type, the page variables to capture, the premium
' frequency, the provider and the product notes. A new instance defaults to Insurance, Annual,
' empty strings and an empty list of page variables.
Imports GalnoRix.Intergration

<Serializable()> _
Public Class claSupportedIntegration


    Private eIntegrationType As eIntegrationType = eIntegrationType.Insurance
    ''' <summary>
    ''' Starts as an empty list, so PageVars is not Nothing unless a caller assigns Nothing.
    ''' </summary>
    Private lstPageVars As New List(Of claPageVar)
    Private eFrequency As eInsuranceQuotePremiumFrequency = eInsuranceQuotePremiumFrequency.Annual
    Private sProvider As String = String.Empty
    Private sProductNotes As String = String.Empty

    Public Property ProductNotes() As String
        Get
            Return sProductNotes
        End Get
        Set(ByVal value As String)
            sProductNotes = value
        End Set
    End Property

    Public Property IntegrationType() As eIntegrationType
        Get
            Return eIntegrationType
        End Get
        Set(ByVal value As eIntegrationType)
            eIntegrationType = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the list itself, so adding to or removing from it changes this
    ''' integration directly. The setter replaces the list by reference.
    ''' </summary>
    Public Property PageVars() As List(Of claPageVar)
        Get
            Return lstPageVars
        End Get
        Set(ByVal value As List(Of claPageVar))
            lstPageVars = value
        End Set
    End Property

    Public Property Frequency() As eInsuranceQuotePremiumFrequency
        Get
            Return eFrequency
        End Get
        Set(ByVal value As eInsuranceQuotePremiumFrequency)
            eFrequency = value
        End Set
    End Property

    Public Property Provider() As String
        Get
            Return sProvider
        End Get
        Set(ByVal value As String)
            sProvider = value
        End Set
    End Property

End Class
