''' <summary>
''' Holds insurance choices for mortgage sourcing as a serializable data class: a policy option, a
''' premium frequency and a house type, each a plain get/set over a private field. The option and
''' the frequency are value types with hidden Specified flags that decide whether XmlSerializer
''' writes them.
''' </summary>
<System.SerializableAttribute()> _
Public Class MortgageSourcingDataInsurance
    
    Private policyOptionField As SByte
    
    Private policyOptionFieldSpecified As Boolean
    
    Private premiumFrequencyField As MortgageSourcingDataInsurancePremiumFrequency
    
    Private premiumFrequencyFieldSpecified As Boolean
    
    Private houseTypeField As String
    
    ''' <summary>
    ''' SByte limits the option to -128 through 127 and is not CLS-compliant, which is why the
    ''' attribute is needed.
    ''' </summary>
    <System.CLSCompliantAttribute(false)> _
    Public Property PolicyOption() As SByte
        Get
            Return Me.policyOptionField
        End Get
        Set
            Me.policyOptionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PolicyOptionSpecified() As Boolean
        Get
            Return Me.policyOptionFieldSpecified
        End Get
        Set
            Me.policyOptionFieldSpecified = value
        End Set
    End Property
    
    Public Property PremiumFrequency() As MortgageSourcingDataInsurancePremiumFrequency
        Get
            Return Me.premiumFrequencyField
        End Get
        Set
            Me.premiumFrequencyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PremiumFrequencySpecified() As Boolean
        Get
            Return Me.premiumFrequencyFieldSpecified
        End Get
        Set
            Me.premiumFrequencyFieldSpecified = value
        End Set
    End Property
    
    Public Property HouseType() As String
        Get
            Return Me.houseTypeField
        End Get
        Set
            Me.houseTypeField = value
        End Set
    End Property
End Class
