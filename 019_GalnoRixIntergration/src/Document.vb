''' <summary>
''' Holds one file entry: a local path, a description and two flags, SystemFile and KeepFile. The
''' parameterised constructor sets all four properties, with both flags False unless passed; the
''' parameterless one leaves the path and description as Nothing, which XmlSerializer needs in order
''' to create instances.
''' </summary>
<Serializable()> Public Class Document

    Sub New(ByVal LocalFileLocation As String, ByVal Description As String, Optional ByVal KeepFile As Boolean = False, Optional ByVal SystemFile As Boolean = False)
        Me.LocalFileLocation = LocalFileLocation
        Me.Description = Description
        Me.SystemFile = SystemFile
        Me.KeepFile = KeepFile
    End Sub
    Sub New()
    End Sub

    <ComponentModel.Description(" ")> Public Property LocalFileLocation() As String
    <ComponentModel.Description("A description of the file ")> Public Property Description() As String
    <ComponentModel.DefaultValue(False), ComponentModel.Description("If set to true the file will not be shown to the user ")> Public Property SystemFile() As Boolean
    <ComponentModel.DefaultValue(False), ComponentModel.Description("A flag to state if the file will be deleted after the import, the default is true")> Public Property KeepFile() As Boolean

End Class
