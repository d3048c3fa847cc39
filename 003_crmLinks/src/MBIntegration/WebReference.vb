' Enumerations and completion-handler delegates for a web-service client that handles mortgage
' documents, client details, employment, illustration fees, insurance and interest rates. Each
' enum carries an XmlType attribute with a data-contract namespace, so XmlSerializer reads and
' writes it under that namespace by member name. Each delegate gives the signature a handler needs
' to receive the outcome of one asynchronous service call. Two enums are Flags sets whose members
' combine bitwise, while the others number their members from 0 upward.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MBIntegration
	
	''' <summary>
	''' Members count from 0 in order, so UNKNOWN is 0 and the value of an unset field, and
	''' MISC_DOCUMENT is 16.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Document")>  _
	Public Enum mbDocumentType
		
		UNKNOWN
		
		BROKER_KFI
		
		LENDER_KFI
		
		MTE_KFI
		
		MTE_AIP
		
		MTE_FULL
		
		MTE_INSURE
		
		MTE_CONVEY
		
		MTE_OTHER
		
		INSURE
		
		CONVEY
		
		IDD
		
		RFI
		
		FACTFIND
		
		OTHER
		
		BROKER_SEARCH
		
		MISC_DOCUMENT
	End Enum
	
	''' <summary>
	''' UNKNOWN is 0, so a status that was never set reads UNKNOWN rather than VISIBLE.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Document")>  _
	Public Enum mbDocumentStatus
		
		UNKNOWN
		
		VISIBLE
		
		HIDDEN
		
		DELETED
		
		ARCHIVED
	End Enum
	
	''' <summary>
	''' Handler signature for the completion of an asynchronous GetVersion call: sender is the
	''' raising object and e carries the outcome.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)
	
	''' <summary>
	''' Flags lets values be combined, e.g. NORMAL Or TEMPORARY is 6; because NONE is 1 rather than
	''' 0, a zero value matches no member and NONE is itself a combinable bit.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"),  _
	 Flags()>  _
	Public Enum mbEnum_ClientType
		
		NONE = 1
		
		NORMAL = 2
		
		TEMPORARY = 4
	End Enum
	
	''' <summary>
	''' Each proof is its own bit, so a set is a sum: THREE_YEARS_ACCOUNTS Or ACCOUNTANTS_STATEMENT
	''' is 16 + 128 = 144, and XmlSerializer writes a Flags set as the member names separated by
	''' spaces.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"),  _
	 Flags()>  _
	Public Enum mbEnum_EmploymentProof
		
		NONE = 1
		
		ALL_EMP_REFERENCES = 2
		
		P60S_AND_PAYSLIPS_ONLY = 4
		
		EMPLOYERS_REFERENCE_ONLY = 8
		
		THREE_YEARS_ACCOUNTS = 16
		
		TWO_YEARS_ACCOUNTS = 32
		
		ONE_YEARS_ACCOUNTS = 64
		
		ACCOUNTANTS_STATEMENT = 128
		
		RETIRED = 256
		
		SELF_CERTIFICATION = 512
	End Enum
	
	''' <summary>
	''' Handler signature for the completion of an asynchronous StartSession call.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub StartSessionCompletedEventHandler(ByVal sender As Object, ByVal e As StartSessionCompletedEventArgs)
	
	''' <summary>
	''' Plain enum counting from 0, so NONE is the value of an unset field and OTHER is 8.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_EmploymentStatus
		
		NONE
		
		EMPLOYED
		
		SELF_EMPLOYED
		
		NOT_EMPLOYED
		
		STUDENT
		
		RETIRED
		
		DIRECTOR_WITH_SHAREHOLD
		
		HOME_MAKER
		
		OTHER
	End Enum
	
	''' <summary>
	''' Handler signature for the completion of an asynchronous GetSessionStatus call.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub GetSessionStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSessionStatusCompletedEventArgs)
	
	''' <summary>
	''' NONE 0, PERMANENT 1, CONTRACT 2 and TEMPORARY 3; TEMPORARY here differs from the client-type
	''' bit of the same name, which is 4.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_EmploymentType
		
		NONE
		
		PERMANENT
		
		CONTRACT
		
		TEMPORARY
	End Enum
	
	''' <summary>
	''' Fifteen members numbered 0 to 14, so OTHER is 14.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_EmploymentCategory
		
		NONE
		
		DIRECTOR_AND_SHAREHOLDER_PLC
		
		HIGHER_MANAGERIAL
		
		JUNIOR_MANAGERIAL
		
		MIDDLE_MANAGERIAL
		
		OFFICE_OR_CLERICAL
		
		PARTNER_SELF_EMPLOYED
		
		PROFESSIONAL
		
		SALES
		
		SEMI_SKILLED_WORKER
		
		SOLE_TRADER_SELF_EMPLOYED
		
		SKILLED_WORKER
		
		SUPERVISORY
		
		UNSKILLED_OR_MANUAL
		
		OTHER
	End Enum
	
	''' <summary>
	''' Handler signature for the completion of an asynchronous GetSessionData call.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub GetSessionDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetSessionDataCompletedEventArgs)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationFeeSection
		
		NONE
		
		LENDER
		
		OTHER
	End Enum
	
	''' <summary>
	''' The attributes are listed in a different order from its neighbours, with the same effect;
	''' values run from NONE at 0 to EXTRA_2 at 12.
	''' </summary>
	<System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082")>  _
	Public Enum mbEnum_IllustrationFeeType
		
		NONE
		
		BOOKING
		
		ARRANGEMENT
		
		VALUATION
		
		VALUATION_ADMIN
		
		TELEGRAPHIC_TRANSFER
		
		DEEDS_RELEASE
		
		SEALING
		
		BROKER
		
		LEGAL
		
		HLC
		
		EXTRA_1
		
		EXTRA_2
	End Enum
	
	''' <summary>
	''' Handler signature for the completion of an asynchronous GetSessionDataAudit call.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub GetSessionDataAuditCompletedEventHandler(ByVal sender As Object, ByVal e As GetSessionDataAuditCompletedEventArgs)
	
	''' <summary>
	''' Handler signature for the completion of an asynchronous CancelSession call.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
	Public Delegate Sub CancelSessionCompletedEventHandler(ByVal sender As Object, ByVal e As CancelSessionCompletedEventArgs)
	
	''' <summary>
	''' NONE is 0, so an unset IVA state reads NONE rather than either outcome.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IVAState
		
		NONE
		
		SATISFIED
		
		NOT_SATISFIED
	End Enum
	
	''' <summary>
	''' NONE is 0, so an unset bankruptcy state reads NONE rather than DISCHARGED.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_BankruptciesState
		
		NONE
		
		DISCHARGED
		
		NOT_DISCHARGED
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationProductChannel
		
		NONE
		
		INTERMEDIARY
		
		DIRECT
		
		INTERMEDIARY_AND_DIRECT
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationInsuranceSection
		
		NONE
		
		TIED
		
		REQUIRED
		
		''' <summary>
		''' Optional is a VB keyword, hence the brackets; the XML text stays OPTIONAL.
		''' </summary>
		[OPTIONAL]
	End Enum
	
	''' <summary>
	''' Twelve members from NONE at 0 to WHOLE_OF_LIFE at 11.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationInsuranceType
		
		NONE
		
		BUILDINGS
		
		BUILDINGS_AND_CONTENTS
		
		CONVEYANCING
		
		PAYMENT_PROTECTION
		
		PERMANENT_HEALTH_INSURANCE
		
		ENDOWMENT
		
		PENSION
		
		ISA
		
		LEVEL_TERM
		
		DECREASING_TERM
		
		WHOLE_OF_LIFE
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationInitialRateType
		
		NONE
		
		FIXED
		
		VARIABLE
		
		TRACKER
		
		CAPPED
		
		DISCOUNTED
	End Enum
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationInsurancePaymentFrequency
		
		NONE
		
		MONTHLY
		
		ANNUALLY
		
		''' <summary>
		''' Single is a VB keyword, hence the brackets; the XML text stays SINGLE.
		''' </summary>
		[SINGLE]
	End Enum
	
	''' <summary>
	''' MONTHLY is 2 here but 1 in the payment-frequency enum above, so convert between the two by
	''' name, never by number.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
	 System.SerializableAttribute(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/GalnoRix.Data.Client")>  _
	Public Enum mbEnum_IllustrationInterestRateChargePeriod
		
		NONE
		
		DAILY
		
		MONTHLY
		
		ANNUALLY
	End Enum
	
End Namespace
