''' <summary>
''' State of the local adverts file (Config\adverts.xml), from FrmAdvert.CheckLocalFile.
''' </summary>
Public Enum returnState
    No_Local_File
    New_File_Required
    File_Ok
End Enum
