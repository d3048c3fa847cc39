Namespace KeyReporting
''' <summary>
''' The two sets a saved report belongs to. The name is stored in AdHockReports.Type and read back
''' by name.
''' </summary>
Public Enum ReportType
    General
    Marketing
End Enum

''' <summary>
''' The data type of a view column (Field.GetFields maps the SQL types onto these). The names are
''' shown in the field search and stored in the report XML.
''' </summary>
Public Enum EType
    [String]
    Numeric
    [Date]
    [Boolean]
    Text
    Image
End Enum

''' <summary>
''' How a filter joins the one before it. The names go into the SQL as they are, NONE as nothing.
''' </summary>
Public Enum ELogicalOperator
    NONE
    [AND]
    [OR]
End Enum

''' <summary>
''' The groups the report views fall into (Report.Group). General is the mail-shot selector's name
''' for the group whose reports can serve as marketing reports, the Applicant group.
''' </summary>
Public Enum EReportGroup
    Applicant
    Client
    Other
    General = Applicant
End Enum

''' <summary>
''' The order of a sorted column: Ascending gives ASC, any other DESC.
''' </summary>
Public Enum ESortOrder
    Ascending
    Descending
End Enum
End Namespace
