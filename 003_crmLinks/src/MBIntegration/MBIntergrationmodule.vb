' Declares the enums the serializable classes use for file type, document type and status, session
' status, target application and file encoding, plus one shared string. HideModuleName lets
' callers write mbFileType without the module name.
Imports crmDBA
Imports System.Web
Imports System.Web.Services
Imports system.web.services.Protocols

Namespace MBIntegration

<HideModuleName()> _
Public Module MBIntergrationmodule

    Public GalnoRixIntergrationBase As String

    Public Enum mbFileType As Integer
        unknown = 0
        letter = 1
        rtf = 2
        pdf = 3
    End Enum

    Public Enum mbDocumentType As Integer
        unknown = 0
        letter = 1
        report = 2
        flyer = 3
    End Enum

    Public Enum mbDocumentStatus As Integer
        unknown = 0
        appStatusUnknown = 1
        appStatusDraft = 2
        appStatusActive = 3
    End Enum

    ''' <summary>
    ''' No explicit values, so invalid is 0 and wild is 6. The serializer sends member names, so
    ''' renaming a member changes the text on the wire.
    ''' </summary>
    Public Enum mbSessionStatus As Integer
        invalid
        galadriel_uncommitted
        galadriel_committed
        frodo_uncommitted
        frodo_committed
        buffy
        wild
    End Enum

    Public Enum mbIntegrationTarget As Integer
        frodo
        galadriel
    End Enum

    Public Enum mbFileEncoding As Integer
        unknown = 0
        ascii = 1
        utf7 = 2
        utf8 = 3
        utf16 = 4
        binary = 5
    End Enum

End Module
End Namespace
