Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MBIntegration
	
	''' <summary>
	''' The service's result status and the enums of its client and filter classes, with the members
	''' this program uses (NONE where it names none). Members are written to the XML by name.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Integration")>  _
	Public Enum mbPublicStatus
		
		''' <summary>
		''' UNKNOWN is the only member and has the value 0, which is also what a new or unset
		''' mbPublicStatus field holds. A status name in the XML other than UNKNOWN cannot be read
		''' into this type, because the serializer maps only the names declared here.
		''' </summary>
		UNKNOWN
	End Enum
	
	''' <summary>
	''' From here on, each enum's XML type carries the Client data-contract namespace, while the
	''' status enum above carries the Integration one. The serializer writes that namespace with the
	''' type.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationRateType
		
		''' <summary>
		''' FIXED is member 0 and there is no NONE member, so a rate-type field that is never set is
		''' written as FIXED, not as an empty value.
		''' </summary>
		FIXED
		
		VARIABLE
		
		TRACKER_BBR
		
		''' <summary>
		''' Members are numbered by position, FIXED 0 through TRACKER_OTHER 5, so TRACKER_LIBOR is
		''' 3. Inserting a member shifts the numbers after it but leaves the XML names alone.
		''' </summary>
		TRACKER_LIBOR
		
		TRACKER_CURRENCY
		
		TRACKER_OTHER
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationType
		
		''' <summary>
		''' NONE, with the value 0, is the only member, so a field of this type can only be written
		''' or read as NONE.
		''' </summary>
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationValidityPeriod
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IncomeMultiples
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_MaritalStatus
		
		NONE
		
		''' <summary>
		''' The brackets escape the VB keyword Single. The member's name, and so its XML text, is
		''' SINGLE, and its value is 1, after NONE.
		''' </summary>
		[SINGLE]
		
		MARRIED
		
		DIVORCED
		
		WIDOWED
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_NationalityArea
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_NatureOfBusiness
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_ProductChannel
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_PropertyBedroom
		
		''' <summary>
		''' STUDIO is 0, so ONE to SIX have values equal to their bedroom counts and SEVEN_PLUS is
		''' 7. Casting a count of 3 gives THREE, but a count of 8 gives a value with no declared
		''' name, which XmlSerializer refuses to write.
		''' </summary>
		STUDIO
		
		ONE
		
		TWO
		
		THREE
		
		FOUR
		
		FIVE
		
		SIX
		
		SEVEN_PLUS
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_PropertyDepositSource
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_PropertySurveyType
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_PropertyType
		
		''' <summary>
		''' NONE is 0, so an unset property type is written as NONE rather than as a house.
		''' HOUSE_OR_BUNGALOW is 1 and FLAT_OR_MAISONETTE is 2.
		''' </summary>
		NONE
		
		HOUSE_OR_BUNGALOW
		
		FLAT_OR_MAISONETTE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_PurchaseType
		
		''' <summary>
		''' NONE stays at 0, with FIRST_TIME_BUYER as 1 through RIGHT_TO_BUY as 4, so a purchase
		''' type left at its default goes out as NONE.
		''' </summary>
		NONE
		
		FIRST_TIME_BUYER
		
		HOME_MOVER
		
		REMORTGAGE
		
		RIGHT_TO_BUY
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_RateControl
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_RegionalLaw
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_RepaymentBasis
		
		''' <summary>
		''' NONE is 0 and SPLIT is 3. Code that compares or stores these numbers depends on this
		''' order, while the XML depends only on the names.
		''' </summary>
		NONE
		
		REPAYMENT
		
		INTEREST_ONLY
		
		SPLIT
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_RepaymentVehicle
		
		NONE
		
		ENDOWMENT
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_ResidentialStatus
		
		''' <summary>
		''' NONE is 0 here too, ahead of the three residential states, so an unset status is written
		''' as NONE.
		''' </summary>
		NONE
		
		OWNER_OCCUPIER
		
		PRIVATE_TENANT
		
		LIVING_WITH_PARENTS
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_SearchBy
		
		NONE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_Sex
		
		''' <summary>
		''' MALE is member 0 and there is no NONE, so an mbEnum_Sex field that is never assigned is
		''' written as MALE.
		''' </summary>
		MALE
		
		FEMALE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_Verified
		
		''' <summary>
		''' NONE (0) is both the default and the only value that can be written or read for this
		''' type.
		''' </summary>
		NONE
	End Enum
	
End Namespace
