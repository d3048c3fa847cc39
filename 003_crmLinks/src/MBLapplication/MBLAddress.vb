' Models a mortgage broker link address and an XML request built from search criteria and a
' document date range. Address keeps five nullable strings, and each getter turns Nothing into
' String.Empty. REQUEST is the XML root: it holds a CRITERIAS element, which repeats CRITERIA
' entries with param and value attributes, and a DATES element, plus object and action attributes.
Namespace MBLapplication

    ''' <summary>
    ''' Holds all the address we can get form the mortage borker link
    ''' </summary>
    Public Class Address
        ''' <summary>
        ''' Leaves every field Nothing, yet every property still reads back as String.Empty.
        ''' </summary>
        Public Sub New()

        End Sub
        ''' <summary>
        ''' Stores the arguments as given, Nothing included, because the getters handle null when
        ''' reading.
        ''' </summary>
        Public Sub New(ByVal Line1 As String, ByVal Line2 As String, ByVal Line3 As String, ByVal Line4 As String, ByVal Postcode As String)
            _line1 = Line1
            _line2 = Line2
            _line3 = Line3
            _line4 = Line4
            _postcode = Postcode
        End Sub

        Private _line1 As String
        Public Property Line1() As String
            Get
                ' A Nothing value reads back as "", so a caller cannot tell an unset line from an
                ' empty one.
                Return (If(_line1 Is Nothing, String.Empty, _line1))
            End Get

            Set(ByVal Value As String)
                _line1 = Value
            End Set
        End Property

        Private _line2 As String
        Public Property Line2() As String
            Get
                Return (If(_line2 Is Nothing, String.Empty, _line2))
            End Get

            Set(ByVal Value As String)
                _line2 = Value
            End Set
        End Property

        Private _line3 As String
        Public Property Line3() As String
            Get
                Return (If(_line3 Is Nothing, String.Empty, _line3))
            End Get

            Set(ByVal Value As String)
                _line3 = Value
            End Set
        End Property

        Private _line4 As String
        Public Property Line4() As String
            Get
                Return (If(_line4 Is Nothing, String.Empty, _line4))
            End Get

            Set(ByVal Value As String)
                _line4 = Value
            End Set
        End Property

        Private _postcode As String
        Public Property Postcode() As String
            Get
                Return (If(_postcode Is Nothing, String.Empty, _postcode))
            End Get

            Set(ByVal Value As String)
                _postcode = Value
            End Set
        End Property

    End Class

End Namespace

''' <summary>
''' Public fields with no attribute, such as CRITERIAS and DATES, serialize as child elements named
''' after the field.
''' </summary>
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Public Class REQUEST

    'CRITERIAS element
    Public CRITERIAS As CRITERIASType

    'DATES element
    Public DATES As DATESType

    'Object attribute
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public [object] As String

    'Action attribute
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public action As String

End Class

Public Class CRITERIASType
    'CRITERIA element
    <System.Xml.Serialization.XmlElementAttribute("CRITERIA")> _
    Public CRITERIA As CRITERIASTypeCRITERIA()

    'sortorder Attribute
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public sortorder As SORTORDERType
End Class

Public Class CRITERIASTypeCRITERIA

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public param As PARAMNAMEType

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public value As String
End Class


Public Class DATESType

    'FROMDOCUMENTDATE element
    Public FROMDOCUMENTDATE As String

    'TODOCUMENTDATE element
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public TODOCUMENTDATE As DateTime
End Class
