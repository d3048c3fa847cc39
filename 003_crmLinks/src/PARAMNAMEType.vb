''' <summary>
''' Parameter names numbered 0 to 7 in order; clientid is 0.
''' </summary>
Public Enum PARAMNAMEType
	clientid
	documenttype
	firstapplicant
	secondapplicant
	consultant
	archiverkey
	documentref
	fromdocumentdate
End Enum
