''' <summary>
''' Two wait modes; FileCreated is 0, so an unset mode is FileCreated.
''' </summary>
Public Enum WaitMode
	FileCreated
	FileWritenTo
End Enum
