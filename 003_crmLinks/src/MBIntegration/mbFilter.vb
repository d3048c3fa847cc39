' Carries a product filter object and a UI tabs string together as one XML-serializable entity.
' Both are stored as given, and either one left as Nothing is written as a nil element rather than
' omitted.
Namespace MBIntegration
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class mbFilter
    Inherits mbDataEntity

    Private productFilterField As mbProductFilter

    ''' <summary>
    ''' Held as one opaque string, which this class neither parses nor checks.
    ''' </summary>
    Private uITabsField As String

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ProductFilter() As mbProductFilter
        Get
            Return Me.productFilterField
        End Get
        Set(ByVal value As mbProductFilter)
            Me.productFilterField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property UITabs() As String
        Get
            Return Me.uITabsField
        End Get
        Set(ByVal value As String)
            Me.uITabsField = value
        End Set
    End Property
End Class
End Namespace
