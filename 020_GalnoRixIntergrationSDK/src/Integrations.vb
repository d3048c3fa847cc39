Imports System.Xml.Serialization
Imports GalnoRix.Intergration

''' <summary>
''' The integrations this installation offers, kept in InsuranceConfig.xml in the application
''' folder. The program edits the file in a PropertyGrid (AdvancedSettings) and looks entries up by
''' name and type.
''' </summary>
<Serializable(), XmlRoot("Integrations"), System.ComponentModel.TypeConverter(GetType(PropertyGridConverter))> _
Public Class Integrations

    Public Const FILENAME As String = "InsuranceConfig.xml"

    Private _integrationDetails As New List(Of IntegrationDetail)

    <XmlElement("IntegrationDetail")> _
    Public Property IntegrationDetails() As List(Of IntegrationDetail)
        Get
            Return _integrationDetails
        End Get
        Set(ByVal value As List(Of IntegrationDetail))
            _integrationDetails = value
        End Set
    End Property

    ''' <summary>
    ''' The folder of the program, where the plug-in dlls and InsuranceConfig.xml are installed.
    ''' </summary>
    Public Shared ReadOnly Property ApplicationFolder() As String
        Get
            Return IO.Path.GetDirectoryName(GetType(Integrations).Assembly.Location)
        End Get
    End Property

    ''' <summary>
    ''' Reads InsuranceConfig.xml from the application folder. A missing or unreadable file throws.
    ''' </summary>
    Public Sub Load()
        Load(IO.Path.Combine(ApplicationFolder, FILENAME))
    End Sub

    Public Sub Load(ByVal Filename As String)
        Dim ser As New XmlSerializer(GetType(Integrations))
        Using fs As New IO.FileStream(Filename, IO.FileMode.Open, IO.FileAccess.Read)
            _integrationDetails = CType(ser.Deserialize(fs), Integrations).IntegrationDetails
        End Using
    End Sub

    ''' <summary>
    ''' The first entry with exactly this name and this type, or Nothing.
    ''' </summary>
    Public Function FindIntegration(ByVal Name As String, ByVal Type As eIntegrationType) As IntegrationDetail
        For Each Integration As IntegrationDetail In _integrationDetails
            If Integration.IntegrationName = Name AndAlso Integration.IntegrationType = Type Then Return Integration
        Next
        Return Nothing
    End Function

End Class
