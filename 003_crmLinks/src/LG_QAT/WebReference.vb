' Enumerations fix the allowed values of fields in an XML message, so that XmlSerializer writes
' and reads them as named text rather than numbers. When a schema value has spaces, hyphens or
' leading digits, an XmlEnum attribute maps the member to that exact text. Otherwise the member
' name itself is the text, so renaming a member changes what is written and what is accepted. Text
' in incoming XML that matches no member makes deserialisation throw. Option Strict Off permits
' implicit narrowing conversions in code that uses these types.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Web.Services
Imports System.Xml.Serialization

Namespace LG_QAT

	''' <summary>
	''' Each member name is written verbatim, so PC, HIC, IPB and BTL must match the XML exactly,
	''' case included.
	''' </summary>
	<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
	Public Enum product_code
		
		PC
		
		HIC
		
		IPB
		
		BTL
	End Enum
	
	<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
	Public Enum insurance_premium_frequency
		
		Monthly
		
		Annual
	End Enum
	
	<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
	Public Enum insurance_policy_option
		
		''' <summary>
		''' Written as "First Time Buyer"; text with spaces cannot be a VB identifier, hence the
		''' attribute.
		''' </summary>
		<System.Xml.Serialization.XmlEnumAttribute("First Time Buyer")>  _
		FirstTimeBuyer
		
		Standard
		
		<System.Xml.Serialization.XmlEnumAttribute("Select Plus")>  _
		SelectPlus
	End Enum
	
    ''' <summary>
    ''' House, Bungalow and Flat are 0, 1 and 2 as numbers, but only the names appear in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Enum risk_property_type

        House

        Bungalow

        Flat
    End Enum

    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Enum risk_property_style

        Detached

        Semi

        Terraced
    End Enum

    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Enum tenure

        ''' <summary>
        ''' Written as "Owner Occupier"; Tenant and Landlord keep their own names as text.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Owner Occupier")> _
        OwnerOccupier

        Tenant

        Landlord
    End Enum

    ''' <summary>
    ''' The root name read_only applies only when a YesNo is serialised on its own; as a field of
    ''' another type, that field's element name is used instead.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute("read_only", [Namespace]:="", IsNullable:=False)> _
    Public Enum YesNo

        Yes

        No
    End Enum

    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Enum client_2_relationship

        Spouse

        <System.Xml.Serialization.XmlEnumAttribute("Co-Habiting Partner")> _
        CoHabitingPartner

        <System.Xml.Serialization.XmlEnumAttribute("Business Partner")> _
        BusinessPartner

        Other
    End Enum

    ''' <summary>
    ''' The root name client_1_sex only matters when a Sex value is the root object being
    ''' serialised.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute("client_1_sex", [Namespace]:="", IsNullable:=False)> _
    Public Enum Sex

        Male

        Female
    End Enum

    <System.Xml.Serialization.XmlRootAttribute("client_1_title", [Namespace]:="", IsNullable:=False)> _
    Public Enum Title

        Mr

        Mrs

        Miss

        Ms

        Dr
    End Enum

    <System.Xml.Serialization.XmlRootAttribute("client_1_marital_status", [Namespace]:="", IsNullable:=False)> _
    Public Enum MaritalStatus

        Divorced

        Married

        ''' <summary>
        ''' Single is a VB keyword, so the member is bracketed; the XML text is still Single.
        ''' </summary>
        [Single]

        Widowed

        Separated

        ''' <summary>
        ''' Written as "Co-Habiting" with the hyphen, while the other statuses use their member
        ''' names.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Co-Habiting")> _
        CoHabiting
    End Enum

	<System.Xml.Serialization.XmlRootAttribute("client_1_employment_status", [Namespace]:="", IsNullable:=False)>  _
	Public Enum EmploymentStatus
		
		''' <summary>
		''' Item maps to the empty string, so an empty employment-status element deserialises to
		''' Item instead of failing; Item is also 0, the value of an unset field.
		''' </summary>
		<System.Xml.Serialization.XmlEnumAttribute("")>  _
		Item
		
		<System.Xml.Serialization.XmlEnumAttribute("Full time employee")>  _
		Fulltimeemployee
		
		<System.Xml.Serialization.XmlEnumAttribute("Part time employee")>  _
		Parttimeemployee
		
		<System.Xml.Serialization.XmlEnumAttribute("Self Employed")>  _
		SelfEmployed
		
		<System.Xml.Serialization.XmlEnumAttribute("Contract worker")>  _
		Contractworker
		
		Retired
		
		Student
		
		Unemployed
		
		Houseperson
		
		<System.Xml.Serialization.XmlEnumAttribute("Temporary Employment")>  _
		TemporaryEmployment
		
		Director
		
		Other
	End Enum
	
	<System.Xml.Serialization.XmlRootAttribute("client_1_occupation_class", [Namespace]:="", IsNullable:=False)>  _
	Public Enum OccupationClass
		
		''' <summary>
		''' Digits cannot start an identifier, so Item1 to Item4 carry the texts 1 to 4; H keeps its
		''' own name. As numbers Item1 is 0 and Item4 is 3, not 1 and 4.
		''' </summary>
		<System.Xml.Serialization.XmlEnumAttribute("1")>  _
		Item1
		
		<System.Xml.Serialization.XmlEnumAttribute("2")>  _
		Item2
		
		<System.Xml.Serialization.XmlEnumAttribute("3")>  _
		Item3
		
		<System.Xml.Serialization.XmlEnumAttribute("4")>  _
		Item4
		
		H
    End Enum

	<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
	Public Enum status
		
		''' <summary>
		''' New is a VB keyword, hence the brackets; the XML text is NEW.
		''' </summary>
		[NEW]
		
		PARTCOMPLETE
		
		COMPLETE
	End Enum
	
	<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
	Public Enum mortgage_purpose
		
		<System.Xml.Serialization.XmlEnumAttribute("New Mortgage")>  _
		NewMortgage
		
		''' <summary>
		''' Written as "Re-mortgage", hyphen included, so "Remortgage" in incoming XML would not
		''' match.
		''' </summary>
		<System.Xml.Serialization.XmlEnumAttribute("Re-mortgage")>  _
		Remortgage
		
		<System.Xml.Serialization.XmlEnumAttribute("Further Advance")>  _
		FurtherAdvance
	End Enum
	
	<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
	Public Enum mortgage_basis
		
		''' <summary>
		''' Single, Joint and Both are 0, 1 and 2 numerically; only the name text goes over the
		''' wire.
		''' </summary>
		[Single]
		
		Joint
		
		Both
	End Enum

	<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
	Public Enum mortgage_type
		
		Repayment
		
		<System.Xml.Serialization.XmlEnumAttribute("Interest Only")>  _
		InterestOnly
		
		<System.Xml.Serialization.XmlEnumAttribute("Part Repayment")>  _
		PartRepayment
	End Enum
	
	<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
	Public Enum life_basis
		
		''' <summary>
		''' Item1 and Item2 stand for the texts 1 and 2; J is written as J.
		''' </summary>
		<System.Xml.Serialization.XmlEnumAttribute("1")>  _
		Item1
		
		<System.Xml.Serialization.XmlEnumAttribute("2")>  _
		Item2
		
		J
	End Enum
	
    ''' <summary>
    ''' Unlike the other enums here it has no XML attributes; QUOTE is 0, QUICKQUOTE 1, APPLY 2 and
    ''' TRANSMIT 3.
    ''' </summary>
    Public Enum qat_request_messageType
        QUOTE

        QUICKQUOTE
        APPLY
        TRANSMIT
    End Enum

End Namespace
