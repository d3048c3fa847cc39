' Enums and delegates that the screens and their data classes share.

''' <summary>
''' Whether a field of a configurable list detail must be filled in.
''' </summary>
Public Enum ListsDetailFieldOptionality
    [Optional]
    Required
End Enum

''' <summary>
''' Where a configurable list field is stored: in its own column of the Lists row, or inside the
''' row's XML data.
''' </summary>
Public Enum FieldDbDataType
    IsColumnData
    IsXmlData
End Enum

''' <summary>
''' Outcome of a meeting in the contact history; each outcome is one above its place in the
''' outcome list, None being no choice.
''' </summary>
Public Enum ContactHistoryMeetingOutcome
    None
    SignUp
    AppliedFor
    FurtherMeeting
    NoOutcome
End Enum

''' <summary>
''' Kind of source a data import reads; stored by number in the import specification.
''' </summary>
Public Enum DataImportWizardDataSource
    Access
    Act
    CSV
    Excel
    SQL
    XML
End Enum

''' <summary>
''' File format of an Excel data import source.
''' </summary>
Public Enum ExcelVersion
    MicrosoftExcel972005
End Enum

''' <summary>
''' Direction of a find in a grid.
''' </summary>
Public Enum FindInDGVDirection
    Forwards
    Backwards
End Enum

''' <summary>
''' Kind of business an IDD section describes.
''' </summary>
Public Enum BusinessCategory
    Mortgage
    Insurance
    Investment
    Lifetime
End Enum

''' <summary>
''' How a mail shot reaches its clients.
''' </summary>
Public Enum CommunicationMethod
    Email
    Letter
End Enum

''' <summary>
''' Event a status action is set up for.
''' </summary>
Public Enum StatusActionOccurance
    ProductStatusChanged
End Enum

Public Delegate Sub ClientAddedHandler(ByVal sender As Object, ByVal e As EventArgs)
Public Delegate Sub ClientRemovedHandler(ByVal sender As Object, ByVal e As EventArgs)
Public Delegate Sub CancelledByUserEventHandler(ByVal sender As Object, ByVal e As ProgressBarWithCancelEventArgs)
Public Delegate Sub ConfigurableListDetailDisposeDelegate()

Namespace RWL
    Public Delegate Sub SelectedTreeNodeEventHandler(ByVal paragraph As TreeDataHolder)
    Public Delegate Sub SelectedGroupNameTreeNodeEventHandler(ByVal groupName As String)
End Namespace
