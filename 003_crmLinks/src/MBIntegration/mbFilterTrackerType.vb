' Lists which tracker benchmarks are acceptable as four Boolean switches, for bank base rate,
' currency, LIBOR and other. The initial-rate filter holds this class as its TrackerTypeFilters
' member. Each switch has an XmlIgnore'd Specified twin, and a switch appears in the XML only when
' its twin is True.
Option Strict Off
Option Explicit On

Namespace MBIntegration
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbFilterTrackerType
    
    ''' <summary>
    ''' To send BankBaseRate = False explicitly, BankBaseRateSpecified must also be True. Leaving
    ''' the flag False drops the element; the reader still sees False, but its own Specified flag
    ''' comes back False.
    ''' </summary>
    Private bankBaseRateField As Boolean
    
    Private bankBaseRateFieldSpecified As Boolean
    
    Private currencyField As Boolean
    
    Private currencyFieldSpecified As Boolean
    
    ''' <summary>
    ''' The XML element name comes from the public property LIBOR, not from this private field's
    ''' casing.
    ''' </summary>
    Private lIBORField As Boolean
    
    Private lIBORFieldSpecified As Boolean
    
    Private otherField As Boolean
    
    Private otherFieldSpecified As Boolean
    
    Public Property BankBaseRate() As Boolean
        Get
            Return Me.bankBaseRateField
        End Get
        Set(ByVal value As Boolean)
            Me.bankBaseRateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Marked XmlIgnore so the flag never appears as its own element. XmlSerializer only consults
    ''' it when writing and sets it when reading.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BankBaseRateSpecified() As Boolean
        Get
            Return Me.bankBaseRateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bankBaseRateFieldSpecified = value
        End Set
    End Property
    
    Public Property Currency() As Boolean
        Get
            Return Me.currencyField
        End Get
        Set(ByVal value As Boolean)
            Me.currencyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CurrencySpecified() As Boolean
        Get
            Return Me.currencyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.currencyFieldSpecified = value
        End Set
    End Property
    
    Public Property LIBOR() As Boolean
        Get
            Return Me.lIBORField
        End Get
        Set(ByVal value As Boolean)
            Me.lIBORField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LIBORSpecified() As Boolean
        Get
            Return Me.lIBORFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.lIBORFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Other is sent independently of the three named benchmarks. Nothing here makes the switches
    ''' exclusive, so any mix of them can be True.
    ''' </summary>
    Public Property Other() As Boolean
        Get
            Return Me.otherField
        End Get
        Set(ByVal value As Boolean)
            Me.otherField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property OtherSpecified() As Boolean
        Get
            Return Me.otherFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.otherFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
