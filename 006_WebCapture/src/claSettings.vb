' Holds the application's serializable settings: integrations, logging, choice lists, link types,
' post variables, output options and named translation lists. Translate finds a translation list
' by name without regard to case and then looks up the upper-cased original. It returns an empty
' string when either the list or the key is missing. Debug is derived from LogDirectory rather
' than stored. Option Compare Text makes the string comparisons in this file ignore case.
Option Compare Text

<Serializable()> _
Public Class claSettings

    Public SupportedIntegrations As New List(Of claSupportedIntegration)
    Public LogDirectory As String = String.Empty
    Public LogPageData As Boolean = False
    Public ValidChoiceLists As New List(Of ValidChoiceList)

    ''' <summary>
    ''' Unlike the other lists, this one has no initializer, so it stays Nothing until it is
    ''' assigned or deserialized.
    ''' </summary>
    Public LinkTypes As List(Of claLinkType)

#Region "Translations"

    Private oTranslations As New List(Of claTranslationList)

    ''' <summary>
    ''' Carries the requested name from Translate into getNamedDictionary. It must be set before
    ''' Find runs the predicate.
    ''' </summary>
    Private sNamedDictionary As String

    ''' <summary>
    ''' For example, Translate("abc", "titles") picks the list whose ListType is "TITLES" in any
    ''' case and looks up key "ABC". The dictionary's default comparer is case-sensitive, so keys
    ''' only match if they were stored upper-cased. A Nothing sOriginal throws on ToUpper.
    ''' </summary>
    Public Function Translate(ByVal sOriginal As String, ByVal sDictionaryName As String) As String
        sNamedDictionary = sDictionaryName ' would rather use a predicate here - see Link Type code

        ' Find returns the first list whose name matches, or Nothing if none does.
        Dim oDictionary As claTranslationList = oTranslations.Find(AddressOf getNamedDictionary)

        If Not oDictionary Is Nothing Then
            If oDictionary.TranslationList.ContainsKey(sOriginal.ToUpper) Then
                Return oDictionary.TranslationList.Item(sOriginal.ToUpper)
            Else
                Return ""
            End If
        End If
        Return ""
    End Function

    Private Function getNamedDictionary(ByVal oDictionary As claTranslationList)
        Return oDictionary.ListType.ToUpper = sNamedDictionary.ToUpper
    End Function

#End Region


    Private sAppTitle As String
    Private sNavButtonText As String
    Private sPostURL As String

    Public Property AppTitle() As String
        Get
            Return sAppTitle
        End Get
        Set(ByVal value As String)
            sAppTitle = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this derived value out of the XML. Under VB string comparison, Nothing
    ''' equals String.Empty, so both a Nothing and an empty LogDirectory give False.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property Debug() As Boolean
        Get
            Return Not (LogDirectory = String.Empty)
        End Get
    End Property

    Public Property NavButtonText() As String
        Get
            Return sNavButtonText
        End Get
        Set(ByVal value As String)
            sNavButtonText = value
        End Set
    End Property

    Public Property PostURL() As String
        Get
            Return sPostURL
        End Get
        Set(ByVal value As String)
            sPostURL = value
        End Set
    End Property

    Private sXSDFile As String = String.Empty
    Public Property XSDFile() As String
        Get
            Return sXSDFile
        End Get
        Set(ByVal value As String)
            sXSDFile = value
        End Set
    End Property

    Private oPostVars As New List(Of claPostVar)
    Public Property PostVars() As List(Of claPostVar)
        Get
            Return oPostVars
        End Get
        Set(ByVal value As List(Of claPostVar))
            oPostVars = value
        End Set
    End Property

    Private bForceUpperCaseOutput As Boolean = False
    Public Property ForceUpperCaseOutput() As Boolean
        Get
            Return bForceUpperCaseOutput
        End Get
        Set(ByVal value As Boolean)
            bForceUpperCaseOutput = value
        End Set
    End Property

    Public Property Translations() As List(Of claTranslationList)
        Get
            Return oTranslations
        End Get
        Set(ByVal value As List(Of claTranslationList))
            oTranslations = value
        End Set
    End Property
End Class
