''' <summary>
''' Sourcing system IDs are distinct bits 1, 2 and 4; zero matches no member.
''' </summary>
Public Enum eSourcingSystemID
	MBL = 1
	AssureWeb = 2
	Trigold = 4
End Enum
