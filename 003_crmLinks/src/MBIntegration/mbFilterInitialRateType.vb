' Describes which initial-rate kinds are acceptable, as Boolean switches for capped, discounted,
' fixed, tracker and variable rates, plus an ExactMatch switch and a nested set of tracker-type
' switches. Every Boolean has an XmlIgnore'd Specified twin that XmlSerializer consults. A switch
' therefore reaches the XML only when its twin is True, so a missing switch stays distinct from an
' explicit False. TrackerTypeFilters is a plain reference with no twin, and is written as a nil
' element when Nothing.
Option Strict Off
Option Explicit On

Namespace MBIntegration
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbFilterInitialRateType
    
    ''' <summary>
    ''' Every value and flag pair below follows one rule: setting the value alone changes nothing in
    ''' the output. For example, Fixed = True with FixedSpecified still False sends no Fixed
    ''' element, and a reader gets the default False.
    ''' </summary>
    Private cappedField As Boolean
    
    Private cappedFieldSpecified As Boolean
    
    Private discountedField As Boolean
    
    Private discountedFieldSpecified As Boolean
    
    ''' <summary>
    ''' ExactMatch is serialized exactly like the rate kinds. Nothing in this class gives it extra
    ''' behaviour, so it is carried to the receiver as is.
    ''' </summary>
    Private exactMatchField As Boolean
    
    Private exactMatchFieldSpecified As Boolean
    
    Private fixedField As Boolean
    
    Private fixedFieldSpecified As Boolean
    
    Private trackerField As Boolean
    
    Private trackerFieldSpecified As Boolean
    
    ''' <summary>
    ''' This is the only reference member here. Whether it appears depends on whether it is Nothing,
    ''' not on a flag.
    ''' </summary>
    Private trackerTypeFiltersField As mbFilterTrackerType
    
    Private variableField As Boolean
    
    Private variableFieldSpecified As Boolean
    
    Public Property Capped() As Boolean
        Get
            Return Me.cappedField
        End Get
        Set(ByVal value As Boolean)
            Me.cappedField = value
        End Set
    End Property
    
    ''' <summary>
    ''' After deserialization this is True exactly when the input held a Capped element, whatever
    ''' that element's value was.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CappedSpecified() As Boolean
        Get
            Return Me.cappedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cappedFieldSpecified = value
        End Set
    End Property
    
    Public Property Discounted() As Boolean
        Get
            Return Me.discountedField
        End Get
        Set(ByVal value As Boolean)
            Me.discountedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DiscountedSpecified() As Boolean
        Get
            Return Me.discountedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.discountedFieldSpecified = value
        End Set
    End Property
    
    Public Property ExactMatch() As Boolean
        Get
            Return Me.exactMatchField
        End Get
        Set(ByVal value As Boolean)
            Me.exactMatchField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ExactMatchSpecified() As Boolean
        Get
            Return Me.exactMatchFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.exactMatchFieldSpecified = value
        End Set
    End Property
    
    Public Property Fixed() As Boolean
        Get
            Return Me.fixedField
        End Get
        Set(ByVal value As Boolean)
            Me.fixedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FixedSpecified() As Boolean
        Get
            Return Me.fixedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fixedFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Tracker and TrackerTypeFilters are separate members. Setting one does not set or clear the
    ''' other, so a caller can send tracker types while Tracker itself is unspecified.
    ''' </summary>
    Public Property Tracker() As Boolean
        Get
            Return Me.trackerField
        End Get
        Set(ByVal value As Boolean)
            Me.trackerField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TrackerSpecified() As Boolean
        Get
            Return Me.trackerFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.trackerFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TrackerTypeFilters() As mbFilterTrackerType
        Get
            Return Me.trackerTypeFiltersField
        End Get
        Set(ByVal value As mbFilterTrackerType)
            Me.trackerTypeFiltersField = value
        End Set
    End Property
    
    Public Property Variable() As Boolean
        Get
            Return Me.variableField
        End Get
        Set(ByVal value As Boolean)
            Me.variableField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Like the other twins, this must be set by hand when building a request. Only the
    ''' deserializer sets it automatically.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VariableSpecified() As Boolean
        Get
            Return Me.variableFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.variableFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
