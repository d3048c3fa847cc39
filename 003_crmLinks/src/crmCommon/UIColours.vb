' Holds the application's UI colour scheme as shared state: a single AppColours instance of RGB
' triples, read through shared read-only properties. Load must run before the properties are used,
' or each one returns a zeroed RGB. Load fills the instance from colour.xml in the config path; if
' that file is missing, it applies named defaults and writes them out with Save. GetInstance hands
' out the live instance so callers can change colours and then call Save.
Imports crmDBA.DataAccess

Namespace crmCommon

  Public Class UIColours

#Region "Inner Classes"

    Public Structure RGB
      Public R As Integer
      Public G As Integer
      Public B As Integer
      Public Sub Load(ByVal Red As Integer, ByVal Green As Integer, ByVal Blue As Integer)
        R = Red
        G = Green
        B = Blue
      End Sub
      ''' <summary>
      ''' Copies only the red, green and blue components; the colour's alpha is dropped.
      ''' </summary>
      Public Sub Load(ByVal colour As System.Drawing.Color)
        R = colour.R
        G = colour.G
        B = colour.B
      End Sub
    End Structure
#End Region

#Region "Attributes"
    ''' <summary>
    ''' RGB is a structure, so each property returns a copy, and changing that copy does not alter
    ''' the stored scheme.
    ''' </summary>
    Shared _AppColours As New AppColours
    Public Shared ReadOnly Property GridHeaderBackColour() As RGB
      Get
        Return _AppColours.GridHeaderBackColour
      End Get
    End Property

    Public Shared ReadOnly Property GridCaptionBackColour() As RGB
      Get
        Return _AppColours.GridCaptionBackColour
      End Get
    End Property

    Public Shared ReadOnly Property GridAltBackColour() As RGB
      Get
        Return _AppColours.GridAltBackColour
      End Get
    End Property

    Public Shared ReadOnly Property GridLineColour() As RGB
      Get
        Return _AppColours.GridLineColour
      End Get
    End Property

    Public Shared ReadOnly Property GridBackgroundColour() As RGB
      Get
        Return _AppColours.GridBackgroundColour
      End Get
    End Property

    Public Shared ReadOnly Property HeaderForeColor() As RGB
      Get
        Return _AppColours.HeaderForeColor
      End Get
    End Property

    Public Shared ReadOnly Property BaseBackColor() As RGB
      Get
        Return _AppColours.BaseBackColor
      End Get
    End Property

    Public Shared ReadOnly Property MenuBackColour() As RGB
      Get
        Return _AppColours.MenuBackColour
      End Get
    End Property

    Private Shared Function GetFile() As String
      Return FileLocations.ConfigFilePath & "colour.xml"
    End Function
#End Region

    ''' <summary>
    ''' Private so the class is used only through its shared members.
    ''' </summary>
    Private Sub New()

    End Sub
    Public Shared Sub Load()
      Dim filePath As String = GetFile()
      If Not IO.File.Exists(filePath) Then
        SetDefaultColors()
        Save()
      Else
        ' The shared instance is passed to LoadClass to be filled from the file.
        LoadClass(filePath, _AppColours)
      End If

    End Sub

    Public Shared Sub Save()
      SaveClass(GetFile(), _AppColours)

    End Sub

    ''' <summary>
    ''' Every colour is set from a known colour name before Load saves the defaults for the first
    ''' time.
    ''' </summary>
    Private Shared Sub SetDefaultColors()
      _AppColours.GridHeaderBackColour = Setcolor(Color.FromName("MidnightBlue"))
      _AppColours.GridCaptionBackColour = Setcolor(Color.FromName("RoyalBlue"))
      _AppColours.GridAltBackColour = Setcolor(Color.FromName("GhostWhite"))
      _AppColours.GridLineColour = Setcolor(Color.FromName("RoyalBlue"))
      _AppColours.HeaderForeColor = Setcolor(Color.FromName("Lavender"))
      _AppColours.GridBackgroundColour = Setcolor(Color.FromName("Lavender"))
      _AppColours.BaseBackColor = Setcolor(Color.FromName("Gainsboro"))
      _AppColours.MenuBackColour = Setcolor(Color.FromName("White"))
    End Sub

    Public Shared Function GetInstance() As AppColours
      Return _AppColours
    End Function

    ''' <summary>
    ''' Serializable, with public fields and a parameterless constructor: this is the shape
    ''' SaveClass writes to colour.xml and LoadClass reads back.
    ''' </summary>
    <Serializable()> Public Class AppColours
      Public GridHeaderBackColour As RGB
      Public GridCaptionBackColour As RGB
      Public GridAltBackColour As RGB
      Public GridLineColour As RGB
      Public GridBackgroundColour As RGB
      Public HeaderForeColor As RGB
      Public BaseBackColor As RGB
      Public MenuBackColour As RGB
      Sub New()
      End Sub
    End Class

  End Class

End Namespace
