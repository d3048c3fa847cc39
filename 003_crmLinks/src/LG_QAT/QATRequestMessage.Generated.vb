Imports System.Web.Services
Imports System.ComponentModel

Namespace LG_QAT

'''<remarks/>
<System.Xml.Serialization.XmlRoot("qat_request_message", Namespace:="", IsNullable:=False)> _
Public Class qat_request_message

    '''<remarks/>
    Public metadata As metadata

    '''<remarks/>
    Public fact_find As fact_find

    '''<remarks/>
    Public quote_xml As String

    '''<remarks/>
    Public apply_sdf As String

    '''<remarks/>
    Public transmit_nbm As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttribute()> _
    Public version As Decimal

    '''<remarks/>
    <System.Xml.Serialization.XmlAttribute()> _
    Public type As qat_request_messageType
End Class

'''<remarks/>
<System.Xml.Serialization.XmlRoot("metadata", Namespace:="", IsNullable:=False)> _
Public Class metadata

    '''<remarks/>
    Public adviser As adviser

    '''<remarks/>
    Public application As application

    '''<remarks/>
    Public product_code As String

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public product_codeSpecified As Boolean

    '''<remarks/>
    Public life_basis As String

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public life_basisSpecified As Boolean
End Class

'''<remarks/>
<System.Xml.Serialization.XmlRoot("adviser", Namespace:="", IsNullable:=False)> _
Public Class adviser

    '''<remarks/>
    Public life_agency_number As String

    '''<remarks/>
    Public gi_agency_number As String

    '''<remarks/>
    Public adviser_company As String

    '''<remarks/>
    Public adviser_name As String

    '''<remarks/>
    Public adviser_ni_number As String

    '''<remarks/>
    Public adviser_address_line_1 As String

    '''<remarks/>
    Public adviser_address_line_2 As String

    '''<remarks/>
    Public adviser_address_line_3 As String

    '''<remarks/>
    Public adviser_address_line_4 As String

    '''<remarks/>
    Public adviser_postcode As String

    '''<remarks/>
    Public adviser_telephone_number As String

    '''<remarks/>
    Public adviser_mobile_number As String

    '''<remarks/>
    Public adviser_fax_number As String

    '''<remarks/>
    Public adviser_email_address As String
End Class

'''<remarks/>
<System.Xml.Serialization.XmlRoot("sum_assured_joint_life", Namespace:="", IsNullable:=False)> _
Public Class sum_assured_joint_life

    '''<remarks/>
    Public mortgage_life_cover_lump_sum As MonetaryAmount

    '''<remarks/>
    Public mortgage_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public mortgage_life_or_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public asu_monthly As MonetaryAmount

    '''<remarks/>
    Public family_life_cover_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_life_cover_monthly As MonetaryAmount

    '''<remarks/>
    Public family_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_cic_monthly As MonetaryAmount

    '''<remarks/>
    Public family_life_or_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_life_or_cic_monthly As MonetaryAmount
End Class

'''<remarks/>
<System.Xml.Serialization.XmlRoot("client_1_gross_annual_income", Namespace:="", IsNullable:=False)> _
Public Class MonetaryAmount

    '''<remarks/>
    <System.Xml.Serialization.XmlAttribute()> _
    <DefaultValue("GBP")> _
    Public Currency As String = "GBP"

    '''<remarks/>
    <System.Xml.Serialization.XmlText()> _
    Public Value As Decimal
End Class

'''<remarks/>
<System.Xml.Serialization.XmlRoot("sum_assured_second_life", Namespace:="", IsNullable:=False)> _
Public Class sum_assured_second_life

    '''<remarks/>
    Public mortgage_life_cover_lump_sum As MonetaryAmount

    '''<remarks/>
    Public mortgage_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public mortgage_life_or_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public asu_monthly As MonetaryAmount

    '''<remarks/>
    Public mpi_monthly As MonetaryAmount

    '''<remarks/>
    Public unemployment_cover_monthly As MonetaryAmount

    '''<remarks/>
    Public family_life_cover_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_life_cover_monthly As MonetaryAmount

    '''<remarks/>
    Public family_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_cic_monthly As MonetaryAmount

    '''<remarks/>
    Public family_life_or_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_life_or_cic_monthly As MonetaryAmount
End Class

'''<remarks/>
<System.Xml.Serialization.XmlRoot("sum_assured_first_life", Namespace:="", IsNullable:=False)> _
Public Class sum_assured_first_life

    '''<remarks/>
    Public mortgage_life_cover_lump_sum As MonetaryAmount

    '''<remarks/>
    Public mortgage_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public mortgage_life_or_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public asu_monthly As MonetaryAmount

    '''<remarks/>
    Public mpi_monthly As MonetaryAmount

    '''<remarks/>
    Public unemployment_cover_monthly As MonetaryAmount

    '''<remarks/>
    Public family_life_cover_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_life_cover_monthly As MonetaryAmount

    '''<remarks/>
    Public family_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_cic_monthly As MonetaryAmount

    '''<remarks/>
    Public family_life_or_cic_lump_sum As MonetaryAmount

    '''<remarks/>
    Public family_life_or_cic_monthly As MonetaryAmount
End Class

'''<remarks/>
<System.Xml.Serialization.XmlRoot("fact_find", Namespace:="", IsNullable:=False)> _
Public Class fact_find

    '''<remarks/>
    Public client_1_title As Title

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_titleSpecified As Boolean

    '''<remarks/>
    Public client_1_forename As String

    '''<remarks/>
    Public client_1_surname As String

    '''<remarks/>
    Public client_1_sex As Sex

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_sexSpecified As Boolean

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public client_1_dob As DateTime

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_dobSpecified As Boolean

    '''<remarks/>
    Public client_1_marital_status As MaritalStatus

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_marital_statusSpecified As Boolean

    '''<remarks/>
    Public client_1_smoker As YesNo

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_smokerSpecified As Boolean

    '''<remarks/>
    Public client_1_dependants As YesNo

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_dependantsSpecified As Boolean

    '''<remarks/>
    Public client_1_occupation_class As OccupationClass

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_occupation_classSpecified As Boolean

    '''<remarks/>
    Public client_1_occupation As String

    '''<remarks/>
    Public client_1_occupation_code As String

    '''<remarks/>
    Public client_1_employment_status As EmploymentStatus

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_employment_statusSpecified As Boolean

    '''<remarks/>
    Public client_1_continuous_employment As YesNo

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_continuous_employmentSpecified As Boolean

    '''<remarks/>
    Public client_1_working_16_hours As YesNo

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_1_working_16_hoursSpecified As Boolean

    '''<remarks/>
    Public client_1_gross_annual_income As MonetaryAmount

    '''<remarks/>
    Public client_2_title As Title

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_titleSpecified As Boolean

    '''<remarks/>
    Public client_2_forename As String

    '''<remarks/>
    Public client_2_surname As String

    '''<remarks/>
    Public client_2_sex As Sex

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_sexSpecified As Boolean

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public client_2_dob As DateTime

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_dobSpecified As Boolean

    '''<remarks/>
    Public client_2_marital_status As String

    '''<remarks/>
    Public client_2_smoker As String

    '''<remarks/>
    Public client_2_dependants As YesNo

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_dependantsSpecified As Boolean

    '''<remarks/>
    Public client_2_occupation_class As OccupationClass

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_occupation_classSpecified As Boolean

    '''<remarks/>
    Public client_2_occupation As String

    '''<remarks/>
    Public client_2_occupation_code As String

    '''<remarks/>
    Public client_2_employment_status As EmploymentStatus

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_employment_statusSpecified As Boolean

    '''<remarks/>
    Public client_2_continuous_employment As YesNo

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_continuous_employmentSpecified As Boolean

    '''<remarks/>
    Public client_2_working_16_hours As YesNo

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_working_16_hoursSpecified As Boolean

    '''<remarks/>
    Public client_2_gross_annual_income As MonetaryAmount

    '''<remarks/>
    Public client_2_relationship As client_2_relationship

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public client_2_relationshipSpecified As Boolean

    '''<remarks/>
    Public household_net_monthly_income As MonetaryAmount

    '''<remarks/>
    Public mortgage_basis As mortgage_basis

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public mortgage_basisSpecified As Boolean

    '''<remarks/>
    Public mortgage_amount As MonetaryAmount

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")> _
    Public mortgage_term As String

    '''<remarks/>
    Public mortgage_type As mortgage_type

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public mortgage_typeSpecified As Boolean

    '''<remarks/>
    Public mortgage_rate As Decimal

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public mortgage_rateSpecified As Boolean

    '''<remarks/>
    Public mortgage_monthly_payment As MonetaryAmount

    '''<remarks/>
    Public mortgage_purpose As mortgage_purpose

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public mortgage_purposeSpecified As Boolean

    '''<remarks/>
    Public mortgage_lender As String

    '''<remarks/>
    Public tenure As tenure

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public tenureSpecified As Boolean

    '''<remarks/>
    Public same_address_12_months As YesNo

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public same_address_12_monthsSpecified As Boolean

    '''<remarks/>
    Public home_address_line_1 As String

    '''<remarks/>
    Public home_address_line_2 As String

    '''<remarks/>
    Public home_address_line_3 As String

    '''<remarks/>
    Public home_address_line_4 As String

    '''<remarks/>
    Public home_postcode As String

    '''<remarks/>
    Public daytime_telephone_number As String

    '''<remarks/>
    Public evening_telephone_number As String

    '''<remarks/>
    Public new_address_line_1 As String

    '''<remarks/>
    Public new_address_line_2 As String

    '''<remarks/>
    Public new_address_line_3 As String

    '''<remarks/>
    Public new_address_line_4 As String

    '''<remarks/>
    Public new_postcode As String

    '''<remarks/>
    Public risk_property_address_line_1 As String

    '''<remarks/>
    Public risk_property_address_line_2 As String

    '''<remarks/>
    Public risk_property_address_line_3 As String

    '''<remarks/>
    Public risk_property_address_line_4 As String

    '''<remarks/>
    Public risk_property_postcode As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="gYear")> _
    Public risk_property_construction_year As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")> _
    Public risk_property_bedrooms As String

    '''<remarks/>
    Public risk_property_type As risk_property_type

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public risk_property_typeSpecified As Boolean

    '''<remarks/>
    Public risk_property_style As risk_property_style

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public risk_property_styleSpecified As Boolean

    '''<remarks/>
    Public insurance_premium_frequency As insurance_premium_frequency

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public insurance_premium_frequencySpecified As Boolean

    '''<remarks/>
    Public insurance_policy_option As insurance_policy_option

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public insurance_policy_optionSpecified As Boolean

    '''<remarks/>
    Public sum_assured_first_life As sum_assured_first_life

    '''<remarks/>
    Public sum_assured_second_life As sum_assured_second_life

    '''<remarks/>
    Public sum_assured_joint_life As sum_assured_joint_life

    '''<remarks/>
    Public unique_case_reference As String
End Class

'''<remarks/>
<System.Xml.Serialization.XmlRoot("application", Namespace:="", IsNullable:=False)> _
Public Class application

    '''<remarks/>
    Public status As status

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public statusSpecified As Boolean

    '''<remarks/>
    <DefaultValueAttribute(YesNo.No)> _
    Public read_only As YesNo = YesNo.No

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public read_onlySpecified As Boolean

    '''<remarks/>
    Public quote_id As String

    '''<remarks/>
    Public pac_id As String
End Class

End Namespace
