' Holds remortgage criteria: the current lender by name and number, the existing monthly payment,
' legal fees, a year count, a redeem-now amount, and the remortgage purpose as a single-value
' filter. Each numeric member is paired with an XmlIgnore'd Specified flag that decides whether
' the value is written, so 0 and absent stay distinct. The two reference members are written as
' nil elements when Nothing.
Option Strict Off
Option Explicit On

Namespace MBIntegration
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
Public Class mbFilterRemortgage
    
    ''' <summary>
    ''' CurrentLenderName and CurrentLenderNo are stored independently, and neither setter checks or
    ''' fills in the other. A caller can send a name, a number, both or neither.
    ''' </summary>
    Private currentLenderNameField As String
    
    Private currentLenderNoField As Integer
    
    Private currentLenderNoFieldSpecified As Boolean
    
    ''' <summary>
    ''' The amounts are Double, and the class applies no rounding, sign or range check. A value such
    ''' as 1234.56 is written as the text 1234.56, and a negative value passes through unchanged.
    ''' </summary>
    Private existingMonthlyPaymentField As Double
    
    Private existingMonthlyPaymentFieldSpecified As Boolean
    
    Private legalFeesField As Double
    
    Private legalFeesFieldSpecified As Boolean
    
    ''' <summary>
    ''' NYears is a Double rather than an Integer, so a fractional count such as 2.5 is kept and
    ''' written as 2.5.
    ''' </summary>
    Private nYearsField As Double
    
    Private nYearsFieldSpecified As Boolean
    
    ''' <summary>
    ''' RedeemNow is unrelated to the other amounts in this class; nothing here derives it from them
    ''' or checks it against them.
    ''' </summary>
    Private redeemNowField As Double
    
    Private redeemNowFieldSpecified As Boolean
    
    Private remortgagePurposeField As mbDynamicFilter
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property CurrentLenderName() As String
        Get
            Return Me.currentLenderNameField
        End Get
        Set(ByVal value As String)
            Me.currentLenderNameField = value
        End Set
    End Property
    
    Public Property CurrentLenderNo() As Integer
        Get
            Return Me.currentLenderNoField
        End Get
        Set(ByVal value As Integer)
            Me.currentLenderNoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer sets this to True on reading when CurrentLenderNo appears in the input. When
    ''' building a request, a caller must set it by hand, or even a non-zero lender number is
    ''' dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CurrentLenderNoSpecified() As Boolean
        Get
            Return Me.currentLenderNoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.currentLenderNoFieldSpecified = value
        End Set
    End Property
    
    Public Property ExistingMonthlyPayment() As Double
        Get
            Return Me.existingMonthlyPaymentField
        End Get
        Set(ByVal value As Double)
            Me.existingMonthlyPaymentField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ExistingMonthlyPaymentSpecified() As Boolean
        Get
            Return Me.existingMonthlyPaymentFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.existingMonthlyPaymentFieldSpecified = value
        End Set
    End Property
    
    Public Property LegalFees() As Double
        Get
            Return Me.legalFeesField
        End Get
        Set(ByVal value As Double)
            Me.legalFeesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' If LegalFees is left at 0 and this flag at False, the receiver sees no fee element at all,
    ''' which is not the same as a fee of zero.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LegalFeesSpecified() As Boolean
        Get
            Return Me.legalFeesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.legalFeesFieldSpecified = value
        End Set
    End Property
    
    Public Property NYears() As Double
        Get
            Return Me.nYearsField
        End Get
        Set(ByVal value As Double)
            Me.nYearsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With NYears = 5 but this flag False, the element is omitted, and a reader deserializes
    ''' NYears as the default 0.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NYearsSpecified() As Boolean
        Get
            Return Me.nYearsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.nYearsFieldSpecified = value
        End Set
    End Property
    
    Public Property RedeemNow() As Double
        Get
            Return Me.redeemNowField
        End Get
        Set(ByVal value As Double)
            Me.redeemNowField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RedeemNowSpecified() As Boolean
        Get
            Return Me.redeemNowFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.redeemNowFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The purpose reuses the single-value filter, carrying one name, one description and one id.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property RemortgagePurpose() As mbDynamicFilter
        Get
            Return Me.remortgagePurposeField
        End Get
        Set(ByVal value As mbDynamicFilter)
            Me.remortgagePurposeField = value
        End Set
    End Property
End Class
End Namespace
