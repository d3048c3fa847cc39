' Describes one sort criterion, a field name plus an ESortOrder. Both are written as XML
' attributes, while a change flag stays out of the XML.
Namespace KeyReporting
Public Class SortType

    Private _SortOrder As ESortOrder
    <Xml.Serialization.XmlAttribute()> _
    Public Property SortOrder() As ESortOrder
        Get
            Return _SortOrder
        End Get
        Set(ByVal value As ESortOrder)
            _SortOrder = value
        End Set
    End Property

    Private _field As String
    <Xml.Serialization.XmlAttribute()> _
    Public Property Field() As String
        Get
            Return _field
        End Get
        Set(ByVal value As String)
            _field = value
        End Set
    End Property

    Public ReadOnly Property DisplayString() As String
        Get
            ' Yields the field name, a space, then the enum member's name. A Nothing field gives a
            ' leading space.
            Return Me.Field & " " & _SortOrder.ToString
        End Get
    End Property

    Private _isDirty As Boolean
    ''' <summary>
    ''' Excluded from XML, so a deserialized instance always starts with IsDirty False.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsDirty() As Boolean
        Get
            Return _isDirty
        End Get
        Set(ByVal value As Boolean)
            _isDirty = value
        End Set
    End Property
End Class
End Namespace
