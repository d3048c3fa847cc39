''' <summary>
''' Sort keys numbered 0 to 7; documentdate is 0, the default.
''' </summary>
Public Enum SORTORDERType
	documentdate
	clientid
	documenttype
	firstapplicant
	secondapplicant
	consultant
	archiverkey
	documentref
End Enum
