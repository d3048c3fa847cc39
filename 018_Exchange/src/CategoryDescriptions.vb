Imports System.Xml.Serialization

#Region "User Settings - used in option screen"



''' <summary>
''' Category labels stored in ExchangeSettings.xml. Each one is an XML attribute, so renaming an
''' XmlAttribute breaks existing files. XmlSerializer needs the public parameterless constructor.
''' </summary>
Public Class CategoryDescriptions

    ''' <summary>
    ''' Fields start as Nothing, and a label whose attribute is missing from the file stays Nothing
    ''' after loading, not an empty string.
    ''' </summary>
    Private _IncomeProtection As String
    Private _WholeOfLife As String
    Private _CriticalIllness As String
    Private _Life As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' XmlSerializer writes no attribute for a Nothing value but writes an empty attribute for an
    ''' empty string, so the two cases reload differently.
    ''' </summary>
    <XmlAttribute("IncomeProtection")> _
    Public Property IncomeProtection() As String
        Get
            Return _IncomeProtection
        End Get
        Set(ByVal value As String)
            _IncomeProtection = value
        End Set
    End Property

    <XmlAttribute("WholeOfLife")> _
     Public Property WholeOfLife() As String
        Get
            Return _WholeOfLife
        End Get
        Set(ByVal value As String)
            _WholeOfLife = value
        End Set
    End Property

    <XmlAttribute("CriticalIllness")> _
    Public Property CriticalIllness() As String
        Get
            Return _CriticalIllness
        End Get
        Set(ByVal value As String)
            _CriticalIllness = value
        End Set
    End Property

    ''' <summary>
    ''' Each attribute name is given explicitly, so renaming only the property leaves the stored
    ''' name and existing files unaffected.
    ''' </summary>
    <XmlAttribute("Life")> _
    Public Property Life() As String
        Get
            Return _Life
        End Get
        Set(ByVal value As String)
            _Life = value
        End Set
    End Property

End Class

#End Region
